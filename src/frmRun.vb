' Small window that runs the stats.pl script when the standard option is selected, and otherwise
' only closes itself. Each handler catches any exception and shows its full text in a message box.
Option Explicit On
Option Strict On 

Public Class frmRun
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnRunClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRunStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunStats.Click
        Try
            If radRunStandard.Checked = True Then
                System.Diagnostics.Process.Start("stats.pl")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The Stats button launches the script only while this option is checked, so
            ' preselecting it on load lets the button work at once.
            radRunStandard.Checked = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
