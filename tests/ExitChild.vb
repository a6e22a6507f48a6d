''' <summary>
''' The child process for Exit's Yes branch: opens the main form, presses Exit and answers Yes.
''' End stops the process with code 0, so reaching the last line means the program went on.
''' </summary>
Module ExitChild
    Function Main() As Integer
        Dim Form As ToDo_List.IxviNexToDo = OpenMainForm()
        Answering(Sub() Form.cmdExit.PerformClick(), "Yes")
        Main = 3
    End Function
End Module
