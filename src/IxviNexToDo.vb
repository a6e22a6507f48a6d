Public Class IxviNexToDo
    Dim BtnDefaultColor As Color = Button.DefaultForeColor
    Dim ColorMouseClick As Boolean = False
    Dim FontMouseClick As Boolean = False
    ''' <summary>
    ''' One slot per box, indexed by GetTextBoxNumber: 0 for txtDate, 1 for txtToDo. Each holds the
    ''' selection length of the last format or font change in that box, which Ctrl+Z and Ctrl+Y use
    ''' as a repeat count.
    ''' </summary>
    Dim FormatLength(1) As Integer

    Public CharPosition As Integer
    Dim ToolTipText As New ToolTip()
    Dim Textbox As RichTextBox '//The last focused box, set in WhoIsFocused

    ''' <summary>
    ''' Anything other than txtDate counts as 1, so an index stays within FormatLength's two slots.
    ''' </summary>
    Function GetTextBoxNumber(ByVal TxtBox As RichTextBox)
        If TxtBox Is txtDate Then
            GetTextBoxNumber = 0
        Else
            GetTextBoxNumber = 1
        End If
    End Function

    Private Sub IxviNexToDo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes sure the data folders exist before the first page loads. CreateDirectory throws if
        ' the folder cannot be made, and nothing here catches it.
        If IO.Directory.Exists("C:\Program Files\IxviNex To-Do List") = False Then
            IO.Directory.CreateDirectory("C:\Program Files\IxviNex To-Do List")
        End If
        If IO.Directory.Exists("C:\Program Files\IxviNex To-Do List\Data") = False Then
            IO.Directory.CreateDirectory("C:\Program Files\IxviNex To-Do List\Data")
        End If
        ' Page 1 is loaded at start-up.
        LoadPage(1)
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so the exit button always goes through the confirmation.
    ''' </summary>
    Private Sub CloseProgram() Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Result As MsgBoxResult
        Result = MsgBox("Are you sure you want to exit? Any unsaved changes will be discarded.", MsgBoxStyle.YesNo, "IxviNex To-Do List")
        If Result = MsgBoxResult.Yes Then
            EndProgram()
        Else
            ' Cancelling keeps the form open with its current contents.
            e.Cancel = True '//Exit cancelled
        End If
    End Sub

    ''' <summary>
    ''' End stops the process at once. No code after this call, and no later event handler, runs.
    ''' </summary>
    Private Sub EndProgram()
        Me.Dispose()
        Application.Exit()
        End '//Important, may need to remember
    End Sub

    ''' <summary>
    ''' Writes the page's two boxes as rich text into the Data folder that Load makes, one file a
    ''' box, named from the page number and the box.
    ''' </summary>
    Private Sub SavePage(ByVal PageNumber As Integer)
        Dim Box As RichTextBox
        For Each Box In New RichTextBox() {txtDate, txtToDo}
            Box.SaveFile(IO.Path.Combine("C:\Program Files\IxviNex To-Do List\Data", "Page" & PageNumber & Box.Name & ".rtf"), RichTextBoxStreamType.RichText)
        Next
    End Sub

    ''' <summary>
    ''' Reads back what SavePage wrote. A page that was never saved leaves both boxes empty.
    ''' </summary>
    Private Sub LoadPage(ByVal PageNumber As Integer)
        Dim Box As RichTextBox
        Dim PageFile As String
        For Each Box In New RichTextBox() {txtDate, txtToDo}
            PageFile = IO.Path.Combine("C:\Program Files\IxviNex To-Do List\Data", "Page" & PageNumber & Box.Name & ".rtf")
            Box.Clear()
            If IO.File.Exists(PageFile) Then
                Box.LoadFile(PageFile, RichTextBoxStreamType.RichText)
                ' Under Mono the closing \par that SaveFile writes comes back as one more line. It
                ' is dropped, so a page does not grow by a line at each start.
                If Box.Text.EndsWith(vbLf) Then
                    Box.Select(Box.TextLength - 1, 1)
                    Box.SelectedText = ""
                End If
            End If
        Next
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The confirmation is shown once SavePage(1) returns.
        SavePage(1)
        MsgBox("This page has been saved!", , "IxviNex To-Do List")
    End Sub

    ''' <summary>
    ''' Remembers the last rich text box to get focus. It stays set after focus moves to a toolbar
    ''' button or combo, which is what lets those controls act on the box. It is Nothing until one
    ''' box has had focus, hence the IsNot Nothing guards.
    ''' </summary>
    Private Sub WhoIsFocused(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.GotFocus, txtToDo.GotFocus
        Textbox = sender
    End Sub

    ''' <summary>
    ''' There is one CharPosition for both boxes. It holds the caret of whichever box lost focus
    ''' last, and is read back when a toolbar action refocuses the box.
    ''' </summary>
    Private Sub SaveCharPosition(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.LostFocus, txtToDo.LostFocus
        'Purpose: Saves the position of the cursor right before it loses focus
        Dim ActiveTxtBox As RichTextBox = sender
        CharPosition = ActiveTxtBox.SelectionStart
    End Sub

#Region "Textbox Formatting"
    Private Sub BoldText(ByVal TxtBox As RichTextBox, Optional ByVal KeyboardShortcut As Boolean = False) '//TxtBox determines whether it's txtDate or txtToDo
        'Purpose: This code is for the formatting buttons (bold, italics, underline, and strikeout) in order to affect the first selected letter
        Dim i, Finish, Start, TxtNum As Integer
        Dim MakeBold As Boolean
        Start = TxtBox.SelectionStart '//This marks the beginning of what is already selected
        Finish = Start + TxtBox.SelectionLength '//This marks the end of what is already selected
        TxtNum = GetTextBoxNumber(TxtBox) '//This is important in determining which form of undo/redo we should do and how many times to undo/redo
        MakeBold = False '//Not necessary

        FormatLength(TxtNum) = TxtBox.SelectionLength

        If TxtBox.SelectedText <> Nothing Then '//There is a selection
            ' The selection is walked one character at a time because SelectionFont describes a
            ' single font. Setting it on a mixed range would give every character the first one's
            ' family and size. This way each character keeps its own font and only the bold bit
            ' changes.
            For i = Start To Finish - 1 Step 1 '//This loop is used to make all the selected text the right format
                TxtBox.SelectionStart = i '//Get the cursor at the first character of the selection
                TxtBox.SelectionLength = 1 '//Temporary set the selectionlength so we check EVERY character's formatting
                If (i = Start) Then '//This checks if the first letter is bold
                    ' MakeBold = True means the first character was not bold, so the whole
                    ' selection gets bold. The first character decides for all. Example:
                    ' with "aBc" and "a" plain, all three become bold. With "Abc" and "A" bold,
                    ' all three lose bold.
                    If TxtBox.SelectionFont.Bold = False Then MakeBold = True
                End If
                If MakeBold = True Then '//The first letter was NOT bold
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Bold)

                Else '//The first letter was bold
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Bold))
                End If
            Next
        Else '//There is no selection
            ' With no selection, this sets the style for text typed next at the caret.
            If TxtBox.SelectionFont.Bold = False Then
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Bold)
                MakeBold = True
            Else
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Bold))
            End If
        End If

        ' Blue on the button means the style is now on. PreserveFormatting keeps the same
        ' convention.
        If MakeBold = True Then
            cmdBold.ForeColor = Color.Blue '//We changed it to bold
        Else
            cmdBold.ForeColor = BtnDefaultColor '//We removed all boldness
        End If

        ' Put back the selection that the per-character loop moved.
        TxtBox.SelectionStart = Start '//Fix original starting point
        TxtBox.SelectionLength = Finish - Start '//Fix original selectionlength
        ' For a button click, focus went to the button first. Focus returns to the box and the
        ' caret goes back to the position saved in SaveCharPosition. A keyboard shortcut never
        ' left the box, so this step is skipped.
        If KeyboardShortcut = False Then '//This prevents the functionality when done from the keyboard
            TxtBox.Focus() '//Refocus the mouse
            TxtBox.SelectionStart = CharPosition '//Move the cursor to where it was before it got defocused
        End If
    End Sub
    Private Sub ItalicizeText(ByVal TxtBox As RichTextBox, Optional ByVal KeyboardShortcut As Boolean = False) '//TxtBox determines whether it's txtDate or txtToDo
        'Purpose: This code is for the formatting buttons (bold, italics, underline, and strikeout) in order to affect the first selected letter
        Dim i, Finish, Start, TxtNum As Integer
        Dim MakeItalic As Boolean
        Start = TxtBox.SelectionStart '//This marks the beginning of what is already selected
        Finish = Start + TxtBox.SelectionLength '//This marks the end of what is already selected
        TxtNum = GetTextBoxNumber(TxtBox)
        MakeItalic = False '//Not necessary

        FormatLength(TxtNum) = TxtBox.SelectionLength

        If TxtBox.SelectedText <> Nothing Then '//There is a selection
            For i = Start To Finish - 1 Step 1 '//This loop is used to make all the selected text italicized
                TxtBox.SelectionStart = i '//Get the cursor at the first character of the selection
                TxtBox.SelectionLength = 1 '//Temporary set the selectionlength so we check EVERY character's formatting
                If (i = Start) Then '//This checks if the first letter is italic
                    If TxtBox.SelectionFont.Italic = False Then MakeItalic = True
                End If
                ' Same rule as BoldText: the first character's italic state decides the result for
                ' the whole selection.
                If MakeItalic = True Then '//We want ALL letters to be italicized or NONE at all
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Italic)
                Else
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Italic))
                End If
            Next
        Else '//There is no selection
            If TxtBox.SelectionFont.Italic = False Then
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Italic)
                MakeItalic = True
            Else
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Italic))
            End If
        End If

        If MakeItalic = True Then
            cmdItalics.ForeColor = Color.Blue '//We changed it to italic
        Else
            cmdItalics.ForeColor = BtnDefaultColor '//We changed it to non-italic
        End If

        TxtBox.SelectionStart = Start '//Fix original starting point
        TxtBox.SelectionLength = Finish - Start '//Fix original selectionlength
        If KeyboardShortcut = False Then
            TxtBox.Focus() '//Refocus the mouse
            TxtBox.SelectionStart = CharPosition '//Move the cursor to where it was before it got defocused
        End If
    End Sub
    Private Sub UnderlineText(ByVal TxtBox As RichTextBox, Optional ByVal KeyboardShortcut As Boolean = False) '//TxtBox determines whether it's txtDate or txtToDo
        'Purpose: This code is for the formatting buttons (bold, italics, underline, and strikeout) in order to affect the first selected letter
        Dim i, Finish, Start, TxtNum As Integer
        Dim MakeUnderline As Boolean
        Start = TxtBox.SelectionStart '//This marks the beginning of what is already selected
        Finish = Start + TxtBox.SelectionLength '//This marks the end of what is already selected
        TxtNum = GetTextBoxNumber(TxtBox)
        MakeUnderline = False '//Not necessary

        FormatLength(TxtNum) = TxtBox.SelectionLength

        If TxtBox.SelectedText <> Nothing Then '//There is a selection
            For i = Start To Finish - 1 Step 1 '//This loop is used to make all the selected text underlined
                TxtBox.SelectionStart = i '//Get the cursor at the first character of the selection
                TxtBox.SelectionLength = 1 '//Temporary set the selectionlength so we check EVERY character's formatting
                If (i = Start) Then '//This checks if the first letter is underlined
                    If TxtBox.SelectionFont.Underline = False Then MakeUnderline = True
                End If
                ' Same rule as BoldText, for underline.
                If MakeUnderline = True Then
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Underline)
                Else
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Underline))
                End If
            Next
        Else '//There is no selection
            If TxtBox.SelectionFont.Underline = False Then
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Underline)
                MakeUnderline = True
            Else
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Underline))
            End If
        End If

        If MakeUnderline = True Then
            cmdUnderline.ForeColor = Color.Blue '//We changed it to underline
        Else
            cmdUnderline.ForeColor = BtnDefaultColor '//We changed it to non-underline
        End If

        TxtBox.SelectionStart = Start '//Fix original starting point
        TxtBox.SelectionLength = Finish - Start '//Fix original selectionlength
        If KeyboardShortcut = False Then
            TxtBox.Focus() '//Refocus the mouse
            TxtBox.SelectionStart = CharPosition '//Move the cursor to where it was before it got defocused
        End If
    End Sub
    Private Sub StrikeoutText(ByVal TxtBox As RichTextBox, Optional ByVal KeyboardShortcut As Boolean = False) '//TxtBox determines whether it's txtDate or txtToDo
        'Purpose: This code is for the formatting buttons (bold, italics, underline, and strikeout) in order to affect the first selected letter
        Dim i, Finish, Start, TxtNum As Integer
        Dim MakeStrikeout As Boolean
        Start = TxtBox.SelectionStart '//This marks the beginning of what is already selected
        Finish = Start + TxtBox.SelectionLength '//This marks the end of what is already selected
        TxtNum = GetTextBoxNumber(TxtBox)
        MakeStrikeout = False '//Not necessary

        FormatLength(TxtNum) = TxtBox.SelectionLength

        If TxtBox.SelectedText <> Nothing Then '//There is a selection
            For i = Start To Finish - 1 Step 1 '//This loop is used to strike out all the selected text
                TxtBox.SelectionStart = i '//Get the cursor at the first character of the selection
                TxtBox.SelectionLength = 1 '//Temporary set the selectionlength so we check EVERY character's formatting
                If (i = Start) Then '//This checks if the first letter is struck out
                    If TxtBox.SelectionFont.Strikeout = False Then MakeStrikeout = True
                End If
                ' Same rule as BoldText, for strikeout.
                If MakeStrikeout = True Then
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Strikeout)
                Else
                    TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Strikeout))
                End If
            Next
        Else '//There is no selection
            If TxtBox.SelectionFont.Strikeout = False Then
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style Or FontStyle.Strikeout)
                MakeStrikeout = True
            Else
                TxtBox.SelectionFont = New Font(TxtBox.SelectionFont, TxtBox.SelectionFont.Style And (Not FontStyle.Strikeout))
            End If
        End If

        If MakeStrikeout = True Then
            cmdStrikeout.ForeColor = Color.Blue '//We changed it to strikeout
        Else
            cmdStrikeout.ForeColor = BtnDefaultColor '//We changed it to non-strikeout
        End If

        TxtBox.SelectionStart = Start '//Fix original starting point
        TxtBox.SelectionLength = Finish - Start '//Fix original selectionlength
        If KeyboardShortcut = False Then
            TxtBox.Focus() '//Refocus the mouse
            TxtBox.SelectionStart = CharPosition '//Move the cursor to where it was before it got defocused
        End If
    End Sub

    Private Sub cmdBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBold.Click
        If Textbox IsNot Nothing Then
            BoldText(Textbox)
        End If
    End Sub
    Private Sub cmdItalics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItalics.Click
        If Textbox IsNot Nothing Then
            ItalicizeText(Textbox)
        End If
    End Sub
    Private Sub cmdUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnderline.Click
        If Textbox IsNot Nothing Then
            UnderlineText(Textbox)
        End If
    End Sub
    Private Sub cmdStrikeout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStrikeout.Click
        If Textbox IsNot Nothing Then
            StrikeoutText(Textbox)
        End If
    End Sub
#End Region

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim objImportDLG As New OpenFileDialog()
        Dim flInput As IO.FileInfo

        objImportDLG.Filter = "Rich Text Format|*.rtf|Plain Text|*.txt"
        objImportDLG.FilterIndex = 0
        objImportDLG.RestoreDirectory = True

        If objImportDLG.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            flInput = New IO.FileInfo(objImportDLG.FileName)
            Try
                ' The extension check is case-sensitive. Only a lowercase ".txt" loads as plain
                ' text. Anything else, ".TXT" included, is read as RTF.
                If flInput.Extension = ".txt" Then
                    txtToDo.LoadFile(objImportDLG.FileName, RichTextBoxStreamType.PlainText)
                Else
                    txtToDo.LoadFile(objImportDLG.FileName, RichTextBoxStreamType.RichText)
                End If
            Catch ex As Exception
                ' The message names a word processor only as an example of where such files come
                ' from.
                MsgBox("This file cannot be read properly. Please make sure that it was saved in a valid format (.txt or .rtf) in a word processor, such as Microsoft Word.", , "Unable to Open File")
            End Try

        End If
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Dim objExportDLG As New SaveFileDialog()
        Dim flOutput As IO.FileInfo

        objExportDLG.Filter = "Rich Text Format|*.rtf|Plain Text|*.txt"
        objExportDLG.FilterIndex = 0
        objExportDLG.RestoreDirectory = True

        If objExportDLG.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            flOutput = New IO.FileInfo(objExportDLG.FileName)
            ' Same case-sensitive rule as import: only ".txt" is written as plain text, and every
            ' other name is written as RTF. Write errors are not caught here.
            If flOutput.Extension = ".txt" Then
                txtToDo.SaveFile(objExportDLG.FileName, RichTextBoxStreamType.PlainText)
            Else
                txtToDo.SaveFile(objExportDLG.FileName, RichTextBoxStreamType.RichText)
            End If
        End If
    End Sub

#Region "Undo/Redo and Quick Bold/Italic"
    Private Sub CheckKeyDowns(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtToDo.KeyDown, txtDate.KeyDown
        Dim ActiveTxtBox As RichTextBox = sender
        Dim TxtNum, Counter As Integer
        ' Cursor keys refresh the toolbar so the buttons follow the caret's formatting.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then '//These keys move the cursor
            PreserveFormatting(ActiveTxtBox)
        ElseIf e.KeyCode = Keys.B AndAlso e.Modifiers = Keys.Control Then
            BoldText(ActiveTxtBox, True)
        ElseIf e.KeyCode = Keys.I AndAlso e.Modifiers = Keys.Control Then '//If the letter 'I' is pressed while the CTRL key is pressed
            ItalicizeText(ActiveTxtBox, True) '//Pass the sender to this sub
            e.SuppressKeyPress = True '//Don't let the textbox get this keypress
        ElseIf e.KeyCode = Keys.U AndAlso e.Modifiers = Keys.Control Then
            UnderlineText(ActiveTxtBox, True)
        ElseIf e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            StrikeoutText(ActiveTxtBox, True)
        ElseIf e.KeyCode = Keys.Z AndAlso e.Modifiers = Keys.Control Then
            TxtNum = GetTextBoxNumber(ActiveTxtBox)
            If ActiveTxtBox.UndoActionName = "Unknown" Then
                ' The format loops set SelectionFont one character at a time, so formatting n
                ' characters leaves about n undo steps. The key press is not suppressed here and
                ' still reaches the box, so this loop adds the remaining n - 1. Example: bolding 5
                ' characters records 5, and the loop calls Undo 4 times. With an empty selection
                ' the recorded length is 0, so "1 To -1" runs no times.
                For Counter = 1 To (FormatLength(TxtNum) - 1)
                    ActiveTxtBox.Undo()
                Next
            Else
                ActiveTxtBox.Undo()
                e.SuppressKeyPress = True '//The box would repeat the step on this key press
            End If
            PreserveFormatting(ActiveTxtBox)
        ElseIf e.KeyCode = Keys.Y AndAlso e.Modifiers = Keys.Control Then
            TxtNum = GetTextBoxNumber(ActiveTxtBox)
            If ActiveTxtBox.RedoActionName = "Unknown" Then
                ' Same count as for undo: the key itself gives one redo, and the loop supplies the
                ' other FormatLength - 1.
                For Counter = 1 To (FormatLength(TxtNum) - 1)
                    ActiveTxtBox.Redo()
                Next
            Else
                ActiveTxtBox.Redo()
                e.SuppressKeyPress = True '//The box would repeat the step on this key press
            End If
            PreserveFormatting(ActiveTxtBox)
        End If
    End Sub
    Private Sub CheckMouseDowns(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtToDo.MouseDown, txtDate.MouseDown

        Dim ActiveTxtBox As RichTextBox = sender '//Get the proper sender

        ' Only the left button refreshes the toolbar. Right clicks leave it as it is.
        If e.Button = Windows.Forms.MouseButtons.Left Then '//Left mouse button down (clicking textbox, not necessary)
            PreserveFormatting(ActiveTxtBox)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Syncs the toolbar with the formatting at the caret or selection. SelectionFont can be
    ''' Nothing when a selection spans several fonts. The catch then clears every indicator instead
    ''' of showing one font's state.
    ''' </summary>
    Private Sub PreserveFormatting(ByVal TxtBox As RichTextBox)

        Try
            If TxtBox.SelectionFont.Bold Then
                cmdBold.ForeColor = Color.Blue
            Else
                cmdBold.ForeColor = BtnDefaultColor
            End If
            If TxtBox.SelectionFont.Italic Then
                cmdItalics.ForeColor = Color.Blue
            Else
                cmdItalics.ForeColor = BtnDefaultColor
            End If
            If TxtBox.SelectionFont.Underline Then
                cmdUnderline.ForeColor = Color.Blue
            Else
                cmdUnderline.ForeColor = BtnDefaultColor
            End If
            If TxtBox.SelectionFont.Strikeout Then
                cmdStrikeout.ForeColor = Color.Blue
            Else
                cmdStrikeout.ForeColor = BtnDefaultColor
            End If
            ' Setting SelectedIndex below raises SelectedIndexChanged. With the click flag
            ' cleared, that handler does not refocus the box or move the caret.
            ColorMouseClick = False
            cmbColors.SelectedIndex = DetermineIndex(TxtBox.SelectionColor)
            lblColor.BackColor = TxtBox.SelectionColor
            ' With FontMouseClick False, cmbFont_SelectedIndexChanged does not rewrite any text's
            ' font while the combo is being synced.
            FontMouseClick = False
            cmbFont.SelectedIndex = DetermineFontIndex(TxtBox.SelectionFont.FontFamily)
            cmbFont.Text = TxtBox.SelectionFont.FontFamily.Name
        Catch
            cmdBold.ForeColor = BtnDefaultColor
            cmdItalics.ForeColor = BtnDefaultColor
            cmdUnderline.ForeColor = BtnDefaultColor
            cmdStrikeout.ForeColor = BtnDefaultColor
            ColorMouseClick = False
            ' An index of -1 leaves Text blank. The change handlers check for that and exit before
            ' touching the text.
            cmbColors.SelectedIndex = -1
            cmbColors.Text = Nothing
            FontMouseClick = False
            cmbFont.SelectedIndex = -1
            cmbFont.Text = Nothing
        End Try
    End Sub

#Region "Textbox Color and Font"
    ''' <summary>
    ''' Cases must match the order of cmbColors.Items in the designer (Black through Gray). An index
    ''' outside 0 to 9, such as -1, matches no case and returns the default Color.
    ''' </summary>
    Private Function DetermineColor(ByVal ColorIndex As Integer) As Color
        Select Case ColorIndex
            Case 0
                DetermineColor = Color.Black
            Case 1
                DetermineColor = Color.Blue
            Case 2
                DetermineColor = Color.Red
            Case 3
                DetermineColor = Color.Green
            Case 4
                DetermineColor = Color.Orange
            Case 5
                DetermineColor = Color.Yellow
            Case 6
                DetermineColor = Color.Pink
            Case 7
                DetermineColor = Color.Purple
            Case 8
                DetermineColor = Color.Brown
            Case 9
                DetermineColor = Color.Gray
        End Select
    End Function

    ''' <summary>
    ''' The reverse of DetermineColor. Any colour not listed maps to 0, so the combo shows Black for
    ''' it.
    ''' </summary>
    Private Function DetermineIndex(ByVal Color As Color) As Integer
        Select Case Color
            Case Color.Black
                DetermineIndex = 0
            Case Color.Blue
                DetermineIndex = 1
            Case Color.Red
                DetermineIndex = 2
            Case Color.Green
                DetermineIndex = 3
            Case Color.Orange
                DetermineIndex = 4
            Case Color.Yellow
                DetermineIndex = 5
            Case Color.Pink
                DetermineIndex = 6
            Case Color.Purple
                DetermineIndex = 7
            Case Color.Brown
                DetermineIndex = 8
            Case Color.Gray
                DetermineIndex = 9
            Case Else
                DetermineIndex = 0
        End Select
    End Function
    ''' <summary>
    ''' Cases must match the order of cmbFont.Items. An unlisted family maps to index 0 (Arial), and
    ''' the line after the call in PreserveFormatting then sets Text to the real name.
    ''' </summary>
    Private Function DetermineFontIndex(ByVal FontFam As FontFamily) As Integer
        Select Case FontFam.Name
            Case "Arial"
                DetermineFontIndex = 0
            Case "Calibri"
                DetermineFontIndex = 1
            Case "Comic Sans MS"
                DetermineFontIndex = 2
            Case "Georgia"
                DetermineFontIndex = 3
            Case "Tahoma"
                DetermineFontIndex = 4
            Case "Times New Roman"
                DetermineFontIndex = 5
            Case "Verdana"
                DetermineFontIndex = 6
            Case Else
                DetermineFontIndex = 0
        End Select
    End Function
    Private Sub cmbColors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColors.SelectedIndexChanged
        Dim Color As Color

        Color = DetermineColor(cmbColors.SelectedIndex)

        If Textbox IsNot Nothing Then
            ' Blank text means nothing is chosen in the combo, so the box's colour is left alone.
            If cmbColors.Text = Nothing Then '//Did NOT select from the combo box
                Exit Sub
            Else
                ' Only a real click on the combo colours the text and refocuses the box.
                ' Programmatic changes from PreserveFormatting leave the text and focus as they are.
                If ColorMouseClick = True Then
                    Textbox.SelectionColor = Color
                    Textbox.Focus()
                    Textbox.SelectionStart = CharPosition
                End If
            End If
        End If

        ' The swatch label updates even when no box has had focus yet.
        lblColor.BackColor = Color
    End Sub
    Private Sub cmbColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColors.Click
        ColorMouseClick = True
    End Sub

    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFont.SelectedIndexChanged

        Dim i, Finish, Start, TxtNum As Integer
        Dim CurrentFontStyle As FontStyle

        If Textbox IsNot Nothing Then
            ' Same blank-text check as the colour combo.
            If cmbFont.Text = Nothing Then '//Did NOT select from the combo box
                Exit Sub
            End If
            ' Fonts are changed only after a click on the combo. A sync from PreserveFormatting
            ' just falls through to the refresh below.
            If FontMouseClick = True Then '//Clicked on the fonts combo box and selected something
                If Textbox.SelectedText <> Nothing Then
                    Start = Textbox.SelectionStart '//This marks the beginning of what is already selected
                    Finish = Start + Textbox.SelectionLength '//This marks the end of what is already selected
                    TxtNum = GetTextBoxNumber(Textbox)
                    FormatLength(TxtNum) = Textbox.SelectionLength
                    ' Per character so each keeps its own bold, italic and other styles. The
                    ' family changes and the size is set to 8.25 for every character, the same
                    ' size the designer gives txtToDo. Example: a bold 12-point "A" becomes bold
                    ' 8.25-point Verdana.
                    For i = Start To Finish - 1 Step 1 '//This loop is used to change the font of all the selected text
                        Textbox.SelectionStart = i '//Get the cursor at the first character of the selection
                        Textbox.SelectionLength = 1 '//Temporary set the selectionlength so we check EVERY character's formatting
                        CurrentFontStyle = Textbox.SelectionFont.Style
                        Textbox.SelectionFont = New Font(cmbFont.Text, 8.25, CurrentFontStyle)
                    Next
                    Textbox.Focus()
                    Textbox.SelectionStart = CharPosition
                    Textbox.SelectionLength = Finish - Start
                Else
                    Textbox.SelectionFont = New Font(cmbFont.Text, 8.25, Textbox.SelectionFont.Style)
                    Textbox.Focus()
                End If
            End If
            ' Refreshes the toolbar from the new font. The index computed there matches the one
            ' just chosen, so a second change is not raised.
            PreserveFormatting(Textbox)
        End If
    End Sub
    Private Sub cmbFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFont.Click
        FontMouseClick = True
    End Sub
#End Region

#Region "Mouse Leaves and Enters (Tooltips and Highlights)"
    Private Sub MouseHovers(sender As Object, e As EventArgs) Handles cmdBold.MouseEnter, cmdExit.MouseEnter, cmdExport.MouseEnter, cmdImport.MouseEnter, cmdItalics.MouseEnter, cmdNext.MouseEnter, cmdPrevious.MouseEnter, cmdClear.MouseEnter, cmdSave.MouseEnter, cmdSearch.MouseEnter, cmdStrikeout.MouseEnter, cmdUnderline.MouseEnter, cmbColors.MouseEnter, cmbFont.MouseEnter
        Dim TipText As String

        ' GetToolTip gives an empty string for a control with no tip yet. Each control's tip is
        ' set on its first hover and reused afterwards.
        If ToolTipText.GetToolTip(sender).Length > 1 Then
            '//The tooltip was already set, exit
            Exit Sub
        Else
            If sender Is cmdClear Then
                TipText = "Clears the page contents without saving."
            ElseIf sender Is cmdBold Then
                TipText = "Bolds the selected text (Ctrl + B)."
            ElseIf sender Is cmdItalics Then
                TipText = "Italicizes the selected text (Ctrl + I)."
            ElseIf sender Is cmdUnderline Then
                TipText = "Underlines the selected text (Ctrl + U)."
            ElseIf sender Is cmdStrikeout Then
                TipText = "Draws a line through the selected text (Ctrl + S)."
            ElseIf sender Is cmbColors Then
                TipText = "Changes the color of the selected text."
            ElseIf sender Is cmbFont Then
                TipText = "Changes the font of the selected text."
            ElseIf sender Is cmdImport Then
                TipText = "Imports a file in the .rtf or .txt formats into the To-Do List."
            ElseIf sender Is cmdExport Then
                TipText = "Outputs the current page to a file."
            ElseIf sender Is cmdPrevious Then
                TipText = "Goes to the previous page."
            ElseIf sender Is cmdSave Then
                TipText = "Saves the current page."
            ElseIf sender Is cmdSearch Then
                TipText = "Opens the desired page number."
            ElseIf sender Is cmdExit Then
                TipText = "Exits the program."
            ElseIf sender Is cmdNext Then
                TipText = "Goes to the next page."
            End If
        End If
        ' Every control in the Handles list has a branch above. A sender without one would get a
        ' Nothing tip.
        ToolTipText.SetToolTip(sender, TipText)
    End Sub

    Private Sub lblAbout_Click(sender As System.Object, e As System.EventArgs) Handles lblAbout.Click
        ' Modal, with this form as owner, so the main window waits until the dialog closes.
        frmInfo.ShowDialog(Me)
    End Sub
    Private Sub lblAbout_MouseEnter(sender As System.Object, e As System.EventArgs) Handles lblAbout.MouseEnter
        lblAbout.Image = My.Resources.HelpHighlighted
    End Sub
    Private Sub lblAbout_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lblAbout.MouseLeave
        lblAbout.Image = My.Resources.Help
    End Sub
#End Region

    Private Sub lblFullVersion_Click(sender As System.Object, e As System.EventArgs) Handles lblFullVersion.Click
        ' Process.Start opens the page with the system's default handler. Any failure is
        ' swallowed, so the click simply does nothing.
        Try
            System.Diagnostics.Process.Start("http://www.todo-vendor.example/products/consumer/todo-list.htm")
        Catch
            'Ignore Errors, just open webpage if possible
        End Try
    End Sub
End Class
