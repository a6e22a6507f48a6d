''' <summary>
''' The rules that the jobs rest on, each where a real fault would show.
''' </summary>
Public Class RuleTests
    ''' <summary>
    ''' The first selected character decides which way Bold toggles, and a Bold click with a bare
    ''' caret sets the style for the next typing.
    ''' </summary>
    <Fact>
    Sub FirstCharacterDecidesAndTheCaretStylesTheNextTyping()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtToDo
            Box.Text = "abc"
            Box.Select(1, 1)
            Box.SelectionFont = New Font(Box.Font, FontStyle.Bold)
            FocusBox(Box)
            ' Only position 1 is bold and position 0 is regular, so the click has to bold all
            ' three.
            Box.Select(0, 3)
            Form.cmdBold.PerformClick()
            Assert.All(FontsOf(Box, 0, 3), Sub(Font) Assert.True(Font.Bold))
            Box.Select(1, 2)
            Box.SelectionFont = New Font(Box.Font, FontStyle.Regular)
            ' Now position 0 is bold and positions 1 to 2 are regular, so the click has to clear
            ' bold from all three.
            Box.Select(0, 3)
            Form.cmdBold.PerformClick()
            Assert.All(FontsOf(Box, 0, 3), Sub(Font) Assert.False(Font.Bold))
            ' At the caret after the last character, the click has to turn the button blue.
            Box.Select(3, 0)
            Form.cmdBold.PerformClick()
            Assert.Equal(Color.Blue, Form.cmdBold.ForeColor)
            Box.Select(0, 1)
            Box.SelectionFont = New Font(Box.Font, FontStyle.Bold)
            ' The caret follows a bold character, so the click has to turn bold off, and the
            ' button is no longer blue.
            Box.Select(1, 0)
            Form.cmdBold.PerformClick()
            Assert.NotEqual(Color.Blue, Form.cmdBold.ForeColor)
        End Using
    End Sub

    ''' <summary>
    ''' Teal and the generic monospace font are not in the lists.
    ''' </summary>
    <Fact>
    Sub CombosFollowTheirListOrderAndShowTheFirstItemForAnUnlistedOne()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtToDo
            Box.Text = "ab"
            FocusBox(Box)
            Box.Select(0, 1)
            Box.SelectionColor = Color.Teal
            Box.SelectionFont = New Font(FontFamily.GenericMonospace, 10)
            Press(Box, Keys.Left)
            ' Both combos show their first item, yet the character keeps teal, so showing an item
            ' doesn't recolour text.
            Assert.Equal({0, 0}, {Form.cmbColors.SelectedIndex, Form.cmbFont.SelectedIndex})
            Assert.Equal(Color.Teal.ToArgb(), Box.SelectionColor.ToArgb())
            ' Counting down makes the first pick differ from the item already shown, index 0, so
            ' every pick is a real change.
            For Index As Integer = Form.cmbColors.Items.Count - 1 To 0 Step -1
                Box.Select(0, 1)
                Pick(Form.cmbColors, Index)
                Box.Select(0, 1)
                ' The expected colour is Color.FromName of the item's own text.
                Assert.Equal(Color.FromName(Form.cmbColors.Items(Index)).ToArgb(), Box.SelectionColor.ToArgb())
                Press(Box, Keys.Left)
                Assert.Equal(Index, Form.cmbColors.SelectedIndex)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' A lowercase .txt name is read and written as plain text; .TXT is handled as rich text.
    ''' </summary>
    <Fact>
    Sub OnlyLowercaseTxtIsPlainTextAndAnUnreadableFileIsReported()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            File.WriteAllText("plain.txt", "{\rtf1 Hi}")
            File.WriteAllText("upper.TXT", "{\rtf1 Hi}")
            Answering(Sub() Form.cmdImport.PerformClick(), "plain.txt")
            ' Read as plain text, the raw rich-text source shows unchanged.
            Assert.Equal("{\rtf1 Hi}", Form.txtToDo.Text)
            Answering(Sub() Form.cmdImport.PerformClick(), "upper.TXT")
            Assert.Equal("Hi", Form.txtToDo.Text.TrimEnd())
            Answering(Sub() Form.cmdExport.PerformClick(), "out.txt")
            Answering(Sub() Form.cmdExport.PerformClick(), "out.TXT")
            ' The plain export holds only "Hi", and the .TXT export starts with "{\rtf".
            Assert.Equal({"Hi", "{\rtf"}, {File.ReadAllText("out.txt").TrimEnd(), File.ReadAllText("out.TXT").Substring(0, 5)})
            ' An exclusive lock with FileShare.None makes the import's read fail, so the "Unable
            ' to Open File" message has to appear and is answered OK.
            Using Lock As New FileStream("upper.TXT", FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                Assert.Equal({"Open", "Unable to Open File"}, Answering(Sub() Form.cmdImport.PerformClick(), "upper.TXT", "OK"))
            End Using
        End Using
    End Sub
End Class
