''' <summary>
''' Closes the application through Application.Exit and ignores any error raised while exiting.
''' </summary>
Module modExitApp

    Function ExitApp() As Object
        On Error Resume Next

        Application.Exit()

    End Function

End Module
