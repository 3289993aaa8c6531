' Models a schema as a named collection of audits, each audit holding three string lists: sets,
' transactions and keys. incorporateAudit merges an incoming audit into the stored one with the
' same name, appending only values not yet present, or stores the incoming object itself when no
' name matches. auditByName finds an audit by exact name.
Namespace auditor
Public Class clsAudit

    Public name As String
    Public sets As New Specialized.StringCollection
    Public trxs As New Specialized.StringCollection
    Public auditKeys As New Specialized.StringCollection

    ''' <summary>
    ''' Keeps order of first appearance and skips values already present, e.g. ["a","b"] merged with
    ''' ["b","c"] gives ["a","b","c"]; the two methods below work the same way on their lists.
    ''' </summary>
    Public Sub incorporateKeys(ByVal audit As clsAudit)
        Dim tempKey As String = ""

        For Each tempKey In audit.auditKeys
            If Not auditKeys.Contains(tempKey) Then
                auditKeys.Add(tempKey)
            End If
        Next
    End Sub

    Public Sub incorporateSets(ByVal audit As clsAudit)
        Dim tempSet As String = ""

        For Each tempSet In audit.sets
            If Not sets.Contains(tempSet) Then
                sets.Add(tempSet)
            End If
        Next
    End Sub

    Public Sub incorporateTrxs(ByVal audit As clsAudit)
        Dim tempTrx As String = ""

        For Each tempTrx In audit.trxs
            If Not trxs.Contains(tempTrx) Then
                trxs.Add(tempTrx)
            End If
        Next
    End Sub

End Class

Public Class clsSchema

    Public name As String = ""
    Public fileName As String = ""
    Public audits As New Microsoft.VisualBasic.Collection

    Public Sub incorporateAudit(ByVal audit As clsAudit)
        Dim tempAudit As clsAudit = Nothing
        ' First determine if audit already exists in schema.  If so merge it into the existing audit.  Otherwise add it to the collection.
        For Each existingAudit As clsAudit In audits
            If existingAudit.name = audit.name Then
                tempAudit = existingAudit
                Exit For
            End If
        Next
        ' On a match, only the incoming audit's list values are kept; the incoming object itself
        ' is not stored.
        If Not tempAudit Is Nothing Then
            tempAudit.incorporateKeys(audit)
            tempAudit.incorporateSets(audit)
            tempAudit.incorporateTrxs(audit)
        Else
            audits.Add(audit)
        End If
    End Sub

    ''' <summary>
    ''' With no match, returns a fresh empty audit whose name is Nothing, never Nothing itself.
    ''' </summary>
    Public Function auditByName(ByVal auditName As String) As clsAudit
        Dim tempAudit As New clsAudit
        Dim returnAudit As New clsAudit
        For Each tempAudit In audits
            If tempAudit.name = auditName Then
                returnAudit = tempAudit
                Exit For
            End If
        Next
        Return returnAudit
    End Function

End Class
End Namespace
