Module modPGUI
    
    ' NT username and password Global vars.
    Public strUsername As String
    Public strUserpassword As String

    ' Public global ID link
    Public strGlobalID As String = "-u strUsername -p strUserpassword"

    Sub Main()

        ' Initiallize the welcome screen...
        Dim frmWelcomeScreen As New frmWelcome
        ' ShowDialog blocks until the splash timer closes the form, so the main window always
        ' opens afterwards.
        frmWelcomeScreen.ShowDialog()

        ' Creat a new instance of frmMain
        Dim frmMainapp As New frmMain
        frmMainapp.ShowDialog()

    End Sub
End Module
