Public Class frmWelcome

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Closing ends the modal ShowDialog in Main, letting it open the main window.
    ''' </summary>
    Private Sub tmrWelcome_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrWelcome.Tick
        ' Closes the welcome screen ater 3 seconds.
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

End Class
