Imports System.Reflection

''' <summary>
''' One test a job of the program, each through the real main form and its controls.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Checks the first start, run through the application object rather than a bare form, so that
    ''' its startup code runs; the test's own new working folder makes the data folder's existence
    ''' something this start has to produce.
    ''' </summary>
    <Fact>
    Sub StartOpensMainFormMakesDataFoldersAndLoadsPageOne()
        MoveToNewFolder()
        Dim App As New ToDo_List.My.MyApplication()
        Dim Seen As Boolean = False
        ' Run blocks in its message loop, so the check has to happen inside that loop; a timer
        ' tick 100 ms in does it.
        Dim Ticker As New Timer() With {.Interval = 100}
        AddHandler Ticker.Tick, Sub()
                                    Ticker.Stop()
                                    ' Last() takes the newest main form, since earlier tests may
                                    ' leave others in the application's list.
                                    Dim Main As ToDo_List.IxviNexToDo = App.OpenForms.OfType(Of ToDo_List.IxviNexToDo)().Last()
                                    Seen = Main.Visible AndAlso Directory.Exists(DataFolder) AndAlso Main.txtDate.Text = "" AndAlso Main.txtToDo.Text = ""
                                    ' Disposing the main form lets Run return, so the assertion
                                    ' below can be reached.
                                    Main.Dispose()
                                End Sub
        Ticker.Start()
        App.Run(New String() {})
        Assert.True(Seen)
    End Sub

    <Fact>
    Sub SaveStoresBothBoxesWithFormattingThenSaysSo()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Form.txtDate.Text = "15 December"
            Form.txtToDo.Text = "Buy milk"
            Form.txtToDo.Select(0, 3)
            Form.txtToDo.SelectionFont = New Font(Form.txtToDo.Font, FontStyle.Bold)
            ' Exactly one modal window, captioned with the program's title, has to appear, and its
            ' OK button is clicked.
            Assert.Equal({"IxviNex To-Do List"}, Answering(Sub() Form.cmdSave.PerformClick(), "OK"))
            Dim Saved As New List(Of String)
            ' Each file in the data folder is read back as rich text, so plain files would fail to
            ' load here.
            For Each Page As String In Directory.GetFiles(DataFolder)
                Dim Box As New RichTextBox()
                Box.LoadFile(Page, RichTextBoxStreamType.RichText)
                ' TrimEnd drops the trailing line break of loaded rich text, and the first
                ' character's bold flag is appended, so "Buy milk" carries " (bold)" because
                ' positions 0 to 2 were bolded.
                Saved.Add(Box.Text.TrimEnd() & If(FontsOf(Box, 0, 1)(0).Bold, " (bold)", ""))
            Next
            ' Sorting removes any dependence on the order GetFiles returns, leaving the date page
            ' first and the to-do page second.
            Saved.Sort()
            Assert.Equal({"15 December", "Buy milk (bold)"}, Saved)
        End Using
    End Sub

    <Fact>
    Sub LoadBringsBackTheSavedPageWithFormatting()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            ' The new folder starts with an empty to-do box, so the text checked later can only
            ' come from the save.
            Assert.Equal("", Form.txtToDo.Text)
            Form.txtDate.Text = "15 December"
            Form.txtToDo.Text = "Call Anna"
            ' Colours positions 5 to 8, the last four characters.
            Form.txtToDo.Select(5, 4)
            Form.txtToDo.SelectionColor = Color.Red
            Answering(Sub() Form.cmdSave.PerformClick(), "OK")
        End Using
        ' NewFolder False keeps the same working folder, so the second form finds the pages the
        ' first one saved.
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm(NewFolder:=False)
            Assert.Equal("15 December", Form.txtDate.Text)
            Assert.Equal("Call Anna", Form.txtToDo.Text)
            ' Position 6 lies inside the red range of 5 to 8.
            Form.txtToDo.Select(6, 1)
            Assert.Equal(Color.Red.ToArgb(), Form.txtToDo.SelectionColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Sub StyleButtonsToggleTheSelectionAndTurnBlue()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtToDo
            Box.Text = "abc"
            ' The toolbar is used only after the box has had GotFocus, as a user's click would
            ' give it.
            FocusBox(Box)
            For Each Style As FontStyle In {FontStyle.Bold, FontStyle.Italic, FontStyle.Underline, FontStyle.Strikeout}
                ' Log base 2 of each single-bit style gives its button's index: Bold 1 → 0, Italic
                ' 2 → 1, Underline 4 → 2, Strikeout 8 → 3.
                Dim Button As Button = {Form.cmdBold, Form.cmdItalics, Form.cmdUnderline, Form.cmdStrikeout}(Math.Log(Style, 2))
                Box.Select(0, 3)
                Button.PerformClick()
                ' Masking with And Style checks only this button's bit, so styles left by earlier
                ' passes don't matter.
                Assert.All(FontsOf(Box, 0, 3), Sub(Font) Assert.Equal(Style, Font.Style And Style))
                Assert.Equal(Color.Blue, Button.ForeColor)
                ' The same three characters are reselected, so the second click tests turning the
                ' style off.
                Box.Select(0, 3)
                Button.PerformClick()
                Assert.All(FontsOf(Box, 0, 3), Sub(Font) Assert.Equal(FontStyle.Regular, Font.Style And Style))
                Assert.NotEqual(Color.Blue, Button.ForeColor)
            Next
        End Using
    End Sub

    <Fact>
    Sub ControlKeysStyleTheSelectionWithoutLeavingTheBox()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtDate
            Box.Text = "Monday"
            FocusBox(Box)
            ' Each pass adds one style to positions 1 to 4, so after all four keys every style is
            ' set at once.
            For Each Key As Keys In {Keys.B, Keys.I, Keys.U, Keys.S}
                Box.Select(1, 4)
                Press(Box, Keys.Control Or Key)
                ' The selection has to be unchanged after each shortcut, or the next key would
                ' style a different range.
                Assert.Equal({1, 4}, {Box.SelectionStart, Box.SelectionLength})
            Next
            Assert.All(FontsOf(Box, 1, 4), Sub(Font) Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, Font.Style))
            ' Position 0, outside the range, has to stay regular.
            Assert.Equal(FontStyle.Regular, FontsOf(Box, 0, 1)(0).Style)
        End Using
    End Sub

    <Fact>
    Sub ColourComboColoursTheSelectionAndTheSwatch()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtToDo
            Box.Text = "Pay rent"
            FocusBox(Box)
            Box.Select(4, 4)
            ' Item 3 of the colour combo is expected to give green.
            Pick(Form.cmbColors, 3)
            Box.Select(4, 4)
            Assert.Equal(Color.Green.ToArgb(), Box.SelectionColor.ToArgb())
            ' Position 0 lies outside the recoloured range and keeps the default black.
            Box.Select(0, 1)
            Assert.Equal(Color.Black.ToArgb(), Box.SelectionColor.ToArgb())
            Assert.Equal(Color.Green, Form.lblColor.BackColor)
        End Using
    End Sub

    <Fact>
    Sub FontComboSetsTheFamilyAt825AndKeepsEachStyle()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtToDo
            Box.Text = "Walk dog"
            Box.Select(0, 1)
            ' Only position 0 gets bold at size 12, so the font pick below can be shown to keep
            ' each character's own style.
            Box.SelectionFont = New Font(Box.Font.FontFamily, 12, FontStyle.Bold)
            FocusBox(Box)
            Box.Select(0, 4)
            Pick(Form.cmbFont, 6)
            Dim Fonts As List(Of Font) = FontsOf(Box, 0, 5)
            ' The expected name comes from constructing a Verdana font, so a machine that
            ' substitutes another family still matches; the size is compared as text, "8.25".
            Assert.All(Fonts.Take(4), Sub(Font) Assert.Equal({New Font("Verdana", 8.25!).Name, "8.25"}, {Font.Name, Font.Size.ToString()}))
            ' Position 0 stays bold and position 1 stays regular after the family change.
            Assert.Equal({FontStyle.Bold, FontStyle.Regular}, {Fonts(0).Style, Fonts(1).Style})
            ' Position 4 lies outside the four selected characters and keeps the box's own font.
            Assert.Equal(Box.Font.Name, Fonts(4).Name)
        End Using
    End Sub

    <Fact>
    Sub ToolbarFollowsTheCaretAndClearsForMixedFonts()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtToDo
            Box.Text = "Tidy up"
            Box.Select(0, 1)
            Box.SelectionFont = New Font(Box.Font, FontStyle.Italic)
            Box.SelectionColor = Color.Purple
            FocusBox(Box)
            Box.Select(0, 1)
            ' A Right key press is expected to refresh the toolbar from the italic, purple first
            ' character.
            Press(Box, Keys.Right)
            Assert.Equal(Color.Blue, Form.cmdItalics.ForeColor)
            Assert.NotEqual(Color.Blue, Form.cmdBold.ForeColor)
            Assert.Equal("Purple", Form.cmbColors.Text)
            Assert.Equal(Color.Purple, Form.lblColor.BackColor)
            ' The font combo is expected to show its first item here.
            Assert.Equal(0, Form.cmbFont.SelectedIndex)
            ' Underlining positions 2 to 6 leaves positions 0 to 6 with more than one font.
            Box.Select(2, 5)
            Form.cmdUnderline.PerformClick()
            Box.Select(0, 7)
            Raise(Box, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            ' Over a mixed selection both combos are expected to show no item, index −1.
            Assert.Equal({-1, -1}, {Form.cmbColors.SelectedIndex, Form.cmbFont.SelectedIndex})
            Assert.NotEqual(Color.Blue, Form.cmdItalics.ForeColor)
        End Using
    End Sub

    <Fact>
    Sub UndoAndRedoTakeBackAndRedoATypingStep()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Box As RichTextBox = Form.txtToDo
            FocusBox(Box)
            ' Characters arrive as character messages, &H102, so they reach the box's undo history
            ' as typing.
            Type(Box, "milk")
            Press(Box, Keys.Control Or Keys.Z)
            Assert.Equal("", Box.Text)
            Press(Box, Keys.Control Or Keys.Y)
            Assert.Equal("milk", Box.Text)
            Clipboard.SetText(" eggs")
            Box.Paste()
            ' PressWithCtrl also runs the box's own key handling, so the pasted text has to go in
            ' one undo step while "milk" stays.
            PressWithCtrl(Box, Keys.Z)
            Assert.Equal("milk", Box.Text)
        End Using
    End Sub

    <Fact>
    Sub ImportFillsTheToDoBoxFromARichTextFile()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            ' The file is written in the test's working folder; the Open dialog gets its full path
            ' from Answering.
            File.WriteAllText("list.rtf", "{\rtf1\ansi {\b Eggs} and ham}")
            Assert.Equal({"Open"}, Answering(Sub() Form.cmdImport.PerformClick(), "list.rtf"))
            Assert.Equal("Eggs and ham", Form.txtToDo.Text)
            ' The \b group of the rich text has to make the first character bold.
            Assert.True(FontsOf(Form.txtToDo, 0, 1)(0).Bold)
        End Using
    End Sub

    <Fact>
    Sub ExportWritesTheToDoBoxAsRichText()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Form.txtToDo.Text = "Eggs"
            Form.txtToDo.Select(0, 4)
            Form.txtToDo.SelectionFont = New Font(Form.txtToDo.Font, FontStyle.Underline)
            ' The Save dialog is answered with list.rtf, and the file is read back as rich text.
            Answering(Sub() Form.cmdExport.PerformClick(), "list.rtf")
            Dim Exported As New RichTextBox()
            Exported.LoadFile("list.rtf", RichTextBoxStreamType.RichText)
            Assert.Equal("Eggs", Exported.Text.TrimEnd())
            ' Underline set over all four characters has to survive the export.
            Assert.True(FontsOf(Exported, 0, 1)(0).Underline)
        End Using
    End Sub

    <Fact>
    Sub ExitAsksAndEndsTheProgramOnlyOnYes()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Form.txtToDo.Text = "Keep me"
            ' Closing the form has to ask with a message box; answering No keeps the form shown
            ' and its text intact.
            Assert.Equal({"IxviNex To-Do List"}, Answering(Sub() Form.Close(), "No"))
            Assert.True(Form.Visible)
            Assert.Equal("Keep me", Form.txtToDo.Text)
        End Using
        ' Runs this test assembly again under mono, where ExitChild answers Yes and returns 3 only
        ' if the program carried on past it.
        Dim Child As Process = Process.Start(New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """") With {.UseShellExecute = False})
        ' Waits up to 60000 ms; a child that is still running is killed so it can't outlive the
        ' test.
        Dim Ended As Boolean = Child.WaitForExit(60000)
        If Not Ended Then Child.Kill()
        Assert.True(Ended)
        Assert.Equal(0, Child.ExitCode)
    End Sub

    <Fact>
    Sub EachToolbarControlShowsItsOwnTip()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Dim Controls As Control() = {Form.cmdBold, Form.cmdExit, Form.cmdExport, Form.cmdImport, Form.cmdItalics, Form.cmdNext, Form.cmdPrevious, Form.cmdClear, Form.cmdSave, Form.cmdSearch, Form.cmdStrikeout, Form.cmdUnderline, Form.cmbColors, Form.cmbFont}
            ' The form's tooltip component is read from its non-public ToolTipText field.
            Dim Tips As ToolTip = Form.GetType().GetField("ToolTipText", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
            For Each Control As Control In Controls
                ' Raising MouseEnter on each control is expected to give it its tip.
                Raise(Control, "OnMouseEnter", EventArgs.Empty)
            Next
            Dim Texts As List(Of String) = Controls.Select(Function(Control) Tips.GetToolTip(Control)).ToList()
            Assert.Equal("Bolds the selected text (Ctrl + B).", Texts(0))
            ' Counting the non-empty distinct tips against the 14 controls shows that none is
            ' empty or shared.
            Assert.Equal(Controls.Length, Texts.Where(Function(Text) Text.Length > 0).Distinct().Count())
        End Using
    End Sub

    <Fact>
    Sub AboutIconHighlightsAndOpensTheTrialInfoModally()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            Raise(Form.lblAbout, "OnMouseEnter", EventArgs.Empty)
            ' The images are compared by their top-left pixel, not by object identity.
            Assert.Equal(ToDo_List.My.Resources.HelpHighlighted.GetPixel(0, 0), CType(Form.lblAbout.Image, Bitmap).GetPixel(0, 0))
            Raise(Form.lblAbout, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(ToDo_List.My.Resources.Help.GetPixel(0, 0), CType(Form.lblAbout.Image, Bitmap).GetPixel(0, 0))
            ' The default form instance is taken, so it is the same object the About click shows.
            Dim Info As ToDo_List.frmInfo = ToDo_List.My.MyProject.Forms.frmInfo
            Raise(Info.lblWebsite, "OnClick", EventArgs.Empty)
            ' Two modal windows with the About caption are expected, answered first with "Buy full
            ' version", then with "Close".
            Assert.Equal({"About IxviNex To-Do List", "About IxviNex To-Do List"}, Answering(Sub() Raise(Form.lblAbout, "OnClick", EventArgs.Empty), "Buy full version", "Close"))
            ' Afterwards the version label reads "1.0 - Trial" and the info form is hidden.
            Assert.Equal({"1.0 - Trial", "False"}, {Info.lblVersionNum.Text, Info.Visible.ToString()})
        End Using
    End Sub

    <Fact>
    Sub PurchaseLinkSwallowsAMissingBrowser()
        Using Form As ToDo_List.IxviNexToDo = OpenMainForm()
            ' Where no browser can be opened, the click has to leave the form shown.
            Raise(Form.lblFullVersion, "OnClick", EventArgs.Empty)
            Assert.True(Form.Visible)
        End Using
    End Sub
End Class
