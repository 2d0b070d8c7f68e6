' Launches the install.pl script either plainly or with one "-step" argument. The Standard and
' Custom radio buttons hide or show the step group and combo box. The combo's selection handler
' writes argString, and the run button reads it only when Custom is checked. Each handler shows
' any exception in a message box.
Imports System.Diagnostics
Public Class frmInstall
    ''' <summary>
    ''' Holds the step arguments for a custom run and stays empty until a step is picked. The
    ''' Standard option empties it again, and clear() selects Standard.
    ''' </summary>
    Dim argString As String = ""
    Dim outString As String = ""

    ''' <summary>
    ''' Setting radStandard fires its handler only when the state changes, so these lines also reset
    ''' the form when Standard is already selected.
    ''' </summary>
    Public Sub clear()
        Try
            radStandard.Checked = True
            radCustom.Checked = False
            cboInstall.Visible = False
            cboInstall.Text = ""
            grpInstallStep.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRunClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmInstall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The group is hidden explicitly because no change event fires if Standard was already
            ' checked.
            radStandard.Checked = True
            grpInstallStep.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            clear()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRunInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunInstall.Click
        Try
            If radStandard.Checked = True Then
                ' Starting a .pl path relies on the shell file association, and any failure here
                ' reaches the outer handler's explanatory message.
                Process.Start("install.pl")
                Exit Sub
            End If
            ' A failed custom run shows the raw exception text instead. If no step was chosen,
            ' argString is empty and the script starts with no arguments.
            Try
                Process.Start("install.pl", argString)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        Catch ex As Exception
            MessageBox.Show("You receved this error because either ActivePerl is not properly installed on your computer, or you are not running Windows 2000 or later.", "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub radCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustom.CheckedChanged
        Try
            grpInstallStep.Visible = True
            cboInstall.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub radStandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radStandard.CheckedChanged
        Try
            cboInstall.Visible = False
            cboInstall.Text = ""
            ' Clearing the selection means a later pick of the same step still raises
            ' SelectedIndexChanged.
            cboInstall.SelectedIndex = -1
            argString = ""
            grpInstallStep.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub cboInstall_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInstall.SelectedIndexChanged
        Try
            ' Each index maps to one step in list order; index 2, for example, gives "-step db",
            ' run as install.pl -step db. Any other index, such as -1 after a reset, leaves
            ' argString unchanged.
            Select Case cboInstall.SelectedIndex
                Case 0
                    argString = "-step init"
                Case 1
                    argString = "-step pm"
                Case 2
                    argString = "-step db"
                Case 3
                    argString = "-step conf"
                Case 4
                    argString = "-step core"
                Case 5
                    argString = "-step theme"
                Case 6
                    argString = "-step web"
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

End Class
