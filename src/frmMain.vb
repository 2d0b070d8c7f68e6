' A Windows Forms main window that edits one plain-text document in a rich text box and opens
' three other forms non-modally. Menu items and toolbar buttons both route into the shared
' ClearDocument, OpenDocument, SaveDocument and SaveAs methods, which keep documentName,
' isChanged, fblnDirty and the width of pnlDirty in step. An unnamed document is one whose
' documentName is empty, and the save paths ask for a file name before SaveDocument runs. Both
' setting and clearing the editor text raise TextChanged, so each method resets the flags only
' after changing the text. Most handlers catch any exception and show its full text in a message
' box.
Partial Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        pnlFileName.Text = ""
        ' The date is set once, when the form is built, and is not refreshed later.
        pnlDate.Text = Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' An empty value marks an unnamed document, and the save handlers use that to decide whether
    ''' to show the save dialog first.
    ''' </summary>
    Private documentName As String = ""
    ''' <summary>
    ''' Any text change sets this to True, and the New, Open and Close handlers read it to decide
    ''' whether to ask before discarding the text.
    ''' </summary>
    Private isChanged As Boolean = False
    ''' <summary>
    ''' Set on every text change, reset with isChanged, and read only on Enter to size pnlDirty, while
    ''' isChanged drives the unsaved-changes prompts.
    ''' </summary>
    Private fblnDirty As Boolean = False


    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnuInstall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInstall.Click
        Try
            Dim FI As New frmInstall()
            FI.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub tlbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbMain.ButtonClick
        ' The branch is chosen by the button's position in the Buttons collection, so reordering
        ' the buttons changes what each one does; for example, position 4 opens frmRun.
        Select Case tlbMain.Buttons.IndexOf(e.Button)
            Case 0
                Try
                    ' Answering No leaves the current text, name and flags untouched.
                    If isChanged = True Then
                        If MessageBox.Show("The current document is not saved. Are you sure?", "Confirm", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                            ' Clearing comes before the open dialog, so cancelling that dialog
                            ' still leaves an empty, unnamed document.
                            ClearDocument()
                            OpenDocument()
                        End If
                    Else
                        ClearDocument()
                        OpenDocument()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try

            Case 1
                Try
                    ' This is the same first-save logic as mnuFileSave_Click: if the save dialog
                    ' is cancelled, the document stays unnamed and nothing is written.
                    If documentName = "" Then
                        If sfdSaveFile.ShowDialog = DialogResult.OK Then
                            documentName = sfdSaveFile.FileName
                            SaveDocument()
                        End If
                    Else
                        SaveDocument()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try

            Case 2
                MessageBox.Show("This is a toolbar seperator", "Oops", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 3 'Install
                Try
                    Dim FI As New frmInstall()
                    FI.Show()
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try

            Case 4  'Run
                Try
                    Dim FR As New frmRun()
                    FR.Show()
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try

            Case 5 'Update PsychoStats
                Try
                    Dim FUS As New frmUpStats()
                    FUS.Show()
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try

            ' Positions 2 and 6 are separators, so clicking them only shows a message.
            Case 6  'Seperator
                MessageBox.Show("This is a toolbar seperator", "Oops", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 7  'Help
                MessageBox.Show("PsychoGUI.net version 1.0 beta 4")

        End Select
    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        Try
            If isChanged = True Then
                If MessageBox.Show("The current document is not saved. Are you sure?", "Confirm", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ClearDocument()
                    OpenDocument()
                End If
            Else
                ClearDocument()
                OpenDocument()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnuFileClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileClose.Click
        Try
            If isChanged = True Then
                If MessageBox.Show("The current document is not saved. Are you sure?", "Confirm", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ClearDocument()
                End If
            Else
                ClearDocument()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        Try
            ' Only the first save of an unnamed document asks for a path, and later saves reuse
            ' documentName without asking.
            If documentName = "" Then
                If sfdSaveFile.ShowDialog = DialogResult.OK Then
                    documentName = sfdSaveFile.FileName
                    SaveDocument()
                End If
            Else
                SaveDocument()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub rtbMain_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMain.TextChanged
        Try
            isChanged = True
            fblnDirty = True
            ' A width of 50 shows the unsaved-changes panel, and every reset path sets it back to
            ' 0.
            pnlDirty.Width = 50

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The New and Close handlers call this, and so do both Open paths before the open dialog is
    ''' shown.
    ''' </summary>
    Public Sub ClearDocument()
        Try
            rtbMain.Clear()
            documentName = ""
            pnlFileName.Text = documentName
            ' rtbMain.Clear raises TextChanged, which sets both flags and widens pnlDirty. The
            ' resets must therefore come after the Clear call, or a cleared document would count
            ' as changed.
            isChanged = False
            fblnDirty = False
            pnlDirty.Width = 0

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Public Sub OpenDocument()
        Try
            ' If the dialog is cancelled, nothing happens here, but any earlier ClearDocument has
            ' already emptied the editor.
            If ofdOpenFile.ShowDialog = DialogResult.OK Then
                Dim newFile As System.IO.StreamReader
                newFile = System.IO.File.OpenText(ofdOpenFile.FileName)
                ' This assignment raises TextChanged and marks the document dirty, which is why
                ' the flags are cleared on the following lines rather than before.
                rtbMain.Text = newFile.ReadToEnd
                newFile.Close()
                isChanged = False
                fblnDirty = False
                pnlDirty.Width = 0
                ' Named only once the file is read, so a failed read leaves the document unnamed.
                documentName = ofdOpenFile.FileName
                pnlFileName.Text = ofdOpenFile.FileName
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' documentName must already hold a path. CreateText replaces any existing file at that path
    ''' with the whole editor text.
    ''' </summary>
    Public Sub SaveDocument()
        Try
            Dim newFile As System.IO.StreamWriter
            newFile = System.IO.File.CreateText(documentName)
            newFile.Write(rtbMain.Text)
            newFile.Close()
            ' The flags are cleared only after the write and close succeed, so a failed save keeps
            ' the document marked as unsaved.
            pnlFileName.Text = documentName
            pnlDirty.Width = 0
            isChanged = False
            fblnDirty = False

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This always asks for a path, even when the document is already named. Cancelling keeps the
    ''' old name and writes nothing.
    ''' </summary>
    Public Sub SaveAs()
        Try
            If sfdSaveFile.ShowDialog = DialogResult.OK Then
                documentName = sfdSaveFile.FileName
                SaveDocument()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        Try
            SaveAs()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNew.Click
        Try
            If isChanged = True Then
                If MessageBox.Show("The current document is not save. Are you sure?", "Confirm", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ClearDocument()
                End If
            Else
                ClearDocument()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnuHelpAboutPGUI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAboutPGUI.Click
        Try
            MessageBox.Show("PsychoGUI.net version 1.0 beta 4")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmMain_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Try
            ' On Enter, the panel width and file name label are rebuilt from the stored fields.
            ' Here fblnDirty is read only to restore the indicator.
            If fblnDirty = True Then
                pnlDirty.Width = 50
            Else
                pnlDirty.Width = 0
            End If
            pnlFileName.Text = documentName
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each click creates and shows a new, separate frmRun, so repeated clicks open several
    ''' windows.
    ''' </summary>
    Private Sub mnuRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRun.Click
        Try
            Dim FR As New frmRun()
            FR.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Each click opens a new frmUpStats with Show, so the main form stays usable while it is open.
    ''' </summary>
    Private Sub mnuUpdateStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdateStats.Click
        Try
            Dim FUS As New frmUpStats()
            FUS.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

End Class
