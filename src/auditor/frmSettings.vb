' Lets the user pick a folder and stores its path as the auditPath value in Visual Basic's
' per-user application settings, which the form reads back each time it opens.
Namespace auditor
Public Class frmSettings

    Private Sub btnChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        Dim folderBrowseDialog As New FolderBrowserDialog

        ' Only an OK result changes the text box; nothing is stored until Save is pressed.
        If folderBrowseDialog.ShowDialog = DialogResult.OK Then
            txtAuditFolderPath.Text = folderBrowseDialog.SelectedPath
        End If

    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtAuditFolderPath.Text = GetSetting("DACSIAuditor", "Settings", "auditPath")

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveSetting("DACSIAuditor", "Settings", "auditPath", txtAuditFolderPath.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
