Imports System.Reflection

''' <summary>
''' Drives the program as a user would: the real main form in a new working folder, a control's
''' events raised through its protected On… methods, and the modal windows that open answered.
''' </summary>
Friend Module Ui
    Public Const DataFolder As String = "C:\Program Files\IxviNex To-Do List\Data"

    ''' <summary>
    ''' Makes a new empty working folder and moves into it, as a first start on a new machine.
    ''' </summary>
    Sub MoveToNewFolder()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "todo-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
    End Sub

    ''' <summary>
    ''' Shows a main form in the current working folder, or in a new one.
    ''' </summary>
    Function OpenMainForm(Optional ByVal NewFolder As Boolean = True) As ToDo_List.IxviNexToDo
        If NewFolder Then MoveToNewFolder()
        OpenMainForm = New ToDo_List.IxviNexToDo()
        OpenMainForm.Show()
        Application.DoEvents()
    End Function

    ''' <summary>
    ''' Calls a protected method of the control, such as "OnGotFocus" to raise GotFocus.
    ''' </summary>
    Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal Args As Object)
        GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {Args})
    End Sub

    ''' <summary>
    ''' Gives the box focus, the way a click into it does.
    ''' </summary>
    Sub FocusBox(ByVal Box As RichTextBox)
        Raise(Box, "OnGotFocus", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Types the text into the box one character at a time, as the keyboard does.
    ''' </summary>
    Sub Type(ByVal Box As RichTextBox, ByVal Text As String)
        For Each Character As Char In Text
            Raise(Box, "WndProc", Message.Create(Box.Handle, &H102, New IntPtr(AscW(Character)), IntPtr.Zero))
        Next
    End Sub

    ''' <summary>
    ''' Presses a key, with Ctrl or not, as the box's KeyDown sees it.
    ''' </summary>
    Sub Press(ByVal Box As RichTextBox, ByVal Key As Keys)
        Raise(Box, "OnKeyDown", New KeyEventArgs(Key))
    End Sub

    ''' <summary>
    ''' Presses Ctrl and the key the whole way the keyboard does: the box's KeyDown, then the box's
    ''' own handling of the key unless KeyDown suppressed it. Ctrl is held in Mono's keyboard state.
    ''' </summary>
    Sub PressWithCtrl(ByVal Box As RichTextBox, ByVal Key As Keys)
        Dim Keyboard As Object = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim KeyStates As Byte() = Keyboard.GetType().GetField("key_state_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Keyboard)
        KeyStates(Keys.ControlKey) = &H80
        Try
            Raise(Box, "WndProc", Message.Create(Box.Handle, &H100, New IntPtr(Key), IntPtr.Zero))
        Finally
            KeyStates(Keys.ControlKey) = 0
        End Try
    End Sub

    ''' <summary>
    ''' Picks an item of a combo with the mouse: a click, then the choice.
    ''' </summary>
    Sub Pick(ByVal Combo As ComboBox, ByVal Index As Integer)
        Raise(Combo, "OnClick", EventArgs.Empty)
        Combo.SelectedIndex = Index
    End Sub

    ''' <summary>
    ''' The font of each character from Start, Length characters long (Mono gives no font for a
    ''' range whose characters were formatted one by one).
    ''' </summary>
    Function FontsOf(ByVal Box As RichTextBox, ByVal Start As Integer, ByVal Length As Integer) As List(Of Font)
        FontsOf = New List(Of Font)
        For Position As Integer = Start To Start + Length - 1
            Box.Select(Position, 1)
            FontsOf.Add(Box.SelectionFont)
        Next
    End Function

    ''' <summary>
    ''' Runs Action and answers the modal windows it opens, one answer each, in order: a message
    ''' box or dialog gets a click on the button with that text ("Yes", "OK", "Close"); a file
    ''' dialog gets the answer as its file name and its Open or Save button. A window past the
    ''' last answer is closed. Gives back each window's caption.
    ''' </summary>
    Function Answering(ByVal Action As Action, ByVal ParamArray Answers() As String) As List(Of String)
        Dim Captions As New List(Of String)
        Dim Ticker As New Timer() With {.Interval = 50}
        AddHandler Ticker.Tick, Sub()
                                    Dim Dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(Open) Open.Modal)
                                    If Dialog Is Nothing Then Exit Sub
                                    Captions.Add(Dialog.Text)
                                    Dim FileName As ComboBox = AllControls(Dialog).OfType(Of ComboBox)().FirstOrDefault(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown)
                                    If Captions.Count > Answers.Length Then
                                        Dialog.Close()
                                    ElseIf FileName IsNot Nothing Then
                                        FileName.Text = Path.GetFullPath(Answers(Captions.Count - 1))
                                        Dialog.AcceptButton.PerformClick()
                                    Else
                                        AllControls(Dialog).OfType(Of Button)().First(Function(Candidate) Candidate.Text.Replace("&", "") = Answers(Captions.Count - 1)).PerformClick()
                                    End If
                                End Sub
        Ticker.Start()
        Try
            Action()
        Finally
            Ticker.Dispose()
        End Try
        Answering = Captions
    End Function

    Private Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        AllControls = Parent.Controls.Cast(Of Control)().SelectMany(Function(Child) AllControls(Child).Concat({Child}))
    End Function
End Module
