Namespace auditor
Public Class frmLoadStatus

    ''' <summary>
    ''' Raised here, and lowered by loadSchemas before each scan; loading stops only where this flag is read.
    ''' </summary>
    Public cancelLoad As Boolean = False

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        cancelLoad = True
    End Sub
End Class
End Namespace
