' Window that runs update.pl, either with no arguments or with an argument string, depending on
' which of two radio buttons is checked. Checking custom shows the step group and the combo box,
' while checking standard hides them and blanks the combo text. clear() puts the form back into
' that standard state. Every handler shows any exception in a message box.
Option Explicit On 
Option Strict On

Public Class frmUpStats
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Argument string handed to update.pl on a custom run.
    ''' </summary>
    Private upString As String = ""


    ''' <summary>
    ''' Sets both radio buttons rather than only one, then hides and blanks the custom controls so
    ''' the form matches its state after Load.
    ''' </summary>
    Public Sub clear()
        Try
            radUpStandard.Checked = True
            radUpCustom.Checked = False
            cboUpdate.Visible = False
            cboUpdate.Text = ""
            grpUpStep.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmUpStats_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            radUpStandard.Checked = True
            grpUpStep.Visible = False
            cboUpdate.Visible = False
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
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            clear()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires whether this button becomes checked or unchecked, so the custom
    ''' controls are hidden and blanked on either change.
    ''' </summary>
    Private Sub radUpStandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radUpStandard.CheckedChanged
        Try
            cboUpdate.Visible = False
            cboUpdate.Text = ""
            grpUpStep.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub radUpCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radUpCustom.CheckedChanged
        Try
            grpUpStep.Visible = True
            cboUpdate.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRunUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunUpdate.Click
        Try
            ' A standard run starts update.pl with no arguments; in any other state upString is
            ' passed as the command line.
            If radUpStandard.Checked = True Then
                System.Diagnostics.Process.Start("update.pl")
            Else
                ' The inner Try catches a failed launch with arguments and shows the raw exception
                ' text, so only a failed standard launch reaches the outer message.
                Try
                    System.Diagnostics.Process.Start("update.pl", upString)
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try
            End If
        Catch ex As Exception
            MessageBox.Show("You receved this error because either ActivePerl is not properly installed on your computer, or you are not running Windows 2000 or later.", "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cboUpdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUpdate.SelectedIndexChanged
        Try
        Catch ex As Exception
            MessageBox.Show("You receved this error because either ActivePerl is not properly installed on your computer, or you are not running Windows 2000 or later.", "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
