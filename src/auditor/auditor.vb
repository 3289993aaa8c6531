' Loads every XML file in a saved folder as a schema of audits, then filters one file's audit
' elements by the user's choices and shows the matches in a grid. Load or a changed folder setting
' calls init, which refills schemas through loadSchemas and selects the first schema. Selecting a
' schema sets objCurrentSchema and fills cmbAudit, and selecting an audit sets objCurrentAudit and
' rebuilds the key text boxes through setControls. runQuery reads both current objects and all
' filter controls, so a schema and an audit must be selected before it runs.
Imports System.Xml.XPath
Imports System.IO
Namespace auditor
Public Class auditor
    Private objCurrentSchema As clsSchema
    Private objCurrentAudit As clsAudit
    ''' <summary>
    ''' Holds one clsSchema per file that loaded without error; schemas are matched to cmbSchema by
    ''' name, which is the bare file name.
    ''' </summary>
    Private schemas As New Collection

    Private Sub auditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Text & " - v1.1"
        init()
    End Sub

    ''' <summary>
    ''' Setting cmbSchema.SelectedIndex fires its change handler, which fills cmbAudit and, through
    ''' setControls, cmbSetName and cmbTrxName, so the later index-0 selections pick "Any" in those
    ''' lists; runQuery treats index 0 of every filter list as no filter.
    ''' </summary>
    Public Sub init()
        loadSchemas()

        cmbSchema.Items.Clear()
        For Each s As clsSchema In schemas
            cmbSchema.Items.Add(s.name)
        Next
        If cmbSchema.Items.Count > 0 Then
            cmbSchema.SelectedIndex = 0
        End If
        If cmbAudit.Items.Count > 0 Then
            cmbAudit.SelectedIndex = 0
        End If
        If cmbDisposition.Items.Count > 0 Then
            cmbDisposition.SelectedIndex = 0
        End If
        If cmbSetName.Items.Count > 0 Then
            cmbSetName.SelectedIndex = 0
        End If
        If cmbTrxName.Items.Count > 0 Then
            cmbTrxName.SelectedIndex = 0
        End If
        If cmbType.Items.Count > 0 Then
            cmbType.SelectedIndex = 0
        End If
        ' runQuery adds a date bound only when a picker differs from its limit, so these values
        ' mean unbounded.
        dtpStart.Value = dtpStart.MinDate
        dtpEnd.Value = dtpEnd.MaxDate
    End Sub

    Public Sub loadSchemas()
        Dim s As New clsSchema
        Dim a As New clsAudit
        Dim xp As XPathNodeIterator
        Dim nav As XPathNavigator
        Dim strGetXMLData As String = ""
        Dim strPath As String
        Dim strFile As String = ""

        ' An empty setting opens the settings dialog once and reads the path again.
        strPath = GetSetting("DACSIAuditor", "Settings", "auditPath", "")
        strFile = ""

        If strPath = "" Then
            'no settings, ask for them.
            frmSettings.ShowDialog()
            strPath = GetSetting("DACSIAuditor", "Settings", "auditPath", "")
        End If

        ' Cleared first so a reload after a path change does not keep schemas from the old folder.
        schemas.Clear()

        ' The flag is reset before each load and checked once per file; DoEvents below lets the
        ' status form take a cancel click between files.
        frmLoadStatus.cancelLoad = False
        frmLoadStatus.Show()

        Try
            ' Dir with a pattern returns the first match and Dir() with no argument the next one,
            ' ending with an empty string.
            strFile = Dir(strPath & "\*.xml", FileAttribute.Normal)

            Do Until strFile = "" Or frmLoadStatus.cancelLoad
                Try
                    frmLoadStatus.lblStatus.Text = strPath & "\" & strFile
                    Application.DoEvents()
                    Dim xdoc As New XPathDocument(strPath & "\" & strFile)
                    nav = xdoc.CreateNavigator
                    s = New clsSchema
                    s.name = strFile
                    s.fileName = strPath & "\" & strFile
                    ' Only direct children of the root are walked, and only those named "audit"
                    ' are used.
                    xp = nav.Select("/audits/*")
                    Do While xp.MoveNext
                        Select Case xp.Current.Name
                            Case "audit"
                                a = New clsAudit
                                ' The attribute walk then skips the known attributes, collects
                                ' distinct setName and trxName values, and keeps every other
                                ' attribute name as an audit key; for example name="A"
                                ' setName="S1" ref="7" gives sets {S1} and keys {ref}.
                                a.name = xp.Current.GetAttribute("name", "")
                                If xp.Current.MoveToFirstAttribute Then
                                    Do
                                        Select Case xp.Current.Name
                                            Case "name"
                                                'do not do anything. We already set name when we created the audit.
                                            Case "disposition"
                                            Case "date"
                                            Case "serialDate"
                                            Case "type"
                                            Case "setName"
                                                If Not a.sets.Contains(xp.Current.Value) Then
                                                    a.sets.Add(xp.Current.Value)
                                                End If
                                            Case "trxName"
                                                If Not a.trxs.Contains(xp.Current.Value) Then
                                                    a.trxs.Add(xp.Current.Value)
                                                End If
                                            Case "document"
                                            Case Else
                                                a.auditKeys.Add(xp.Current.Name)
                                        End Select
                                    Loop While xp.Current.MoveToNextAttribute
                                End If
                                ' A fresh clsAudit is handed over for each audit element, so
                                ' incorporateAudit receives one per element.
                                s.incorporateAudit(a)
                        End Select
                    Loop
                    schemas.Add(s)
                Catch
                    MsgBox("An error occurred while loading schema " & strFile & " - Error is: " & Err.Description)
                End Try
                strFile = Dir()
            Loop
        Catch
        End Try
        frmLoadStatus.Hide()

    End Sub

    ''' <summary>
    ''' Lays out one label in column 0 and one text box in column 1 per audit key, row i holding key
    ''' i; the arrays have 51 slots, so the loop expects at most 51 keys.
    ''' </summary>
    Private Sub setControls(ByVal audit As clsAudit)
        Dim lblKey(50) As Label
        Dim txtKey(50) As TextBox
        Dim i As Integer
        Dim strTmp() As String
        ReDim strTmp(0)
        strTmp(0) = ""

        With Me.tlpAuditKeys
            .SuspendLayout()
            .Controls.Clear()
            .BorderStyle = BorderStyle.FixedSingle
            ' Right padding the width of a scroll bar keeps the text boxes clear of the panel's
            ' vertical scroll bar.
            .Padding = New Padding(0, 0, SystemInformation.VerticalScrollBarWidth, 0)
            .ColumnCount = 2
            .RowCount = 10

            For i = 0 To audit.auditKeys.Count - 1
                lblKey(i) = New Label
                lblKey(i).Text = audit.auditKeys(i)
                lblKey(i).Padding = New Padding(0, 5, 0, 0)
                lblKey(i).AutoSize = True
                .Controls.Add(lblKey(i), 0, i)
                txtKey(i) = New TextBox
                txtKey(i).Width = 80
                .Controls.Add(txtKey(i), 1, i)
            Next
            .ResumeLayout()
        End With

        'Now add in the trx's and the sets
        cmbTrxName.Items.Clear()
        ' "Any" sits at index 0, which runQuery reads as no transaction filter.
        cmbTrxName.Items.Add("Any")
        If audit.trxs.Count > 0 Then
            ' The array is sized to the exact count so that AddRange adds no empty entries.
            Array.Resize(strTmp, audit.trxs.Count)
            audit.trxs.CopyTo(strTmp, 0)
            cmbTrxName.Items.AddRange(strTmp)
        End If

        cmbSetName.Items.Clear()
        cmbSetName.Items.Add("Any")
        If audit.sets.Count > 0 Then
            ' The same array is reused, so it is cleared and resized to the set count before
            ' copying.
            Array.Clear(strTmp, 0, strTmp.Length)
            Array.Resize(strTmp, audit.sets.Count)
            audit.sets.CopyTo(strTmp, 0)
            cmbSetName.Items.AddRange(strTmp)
        End If

    End Sub

    Private Sub btnRunQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunQuery.Click
        runQuery()
    End Sub

    Private Sub cmbSchema_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchema.SelectedIndexChanged
        For Each s As clsSchema In schemas
            If s.name = cmbSchema.SelectedItem Then
                objCurrentSchema = s
                cmbAudit.Items.Clear()
                For Each a As clsAudit In s.audits
                    cmbAudit.Items.Add(a.name)
                Next
                If cmbAudit.Items.Count > 0 Then
                    cmbAudit.SelectedIndex = 0
                End If
            End If
        Next
    End Sub

    Private Sub cmbAudit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAudit.SelectedIndexChanged
        ' Looks the audit up by its displayed name in the current schema, then rebuilds the key
        ' controls for it.
        objCurrentAudit = objCurrentSchema.auditByName(cmbAudit.SelectedItem)
        setControls(objCurrentAudit)
    End Sub


    Public Sub runQuery()
        Dim ms As MemoryStream
        Dim sw As StreamWriter
        Dim sr As StreamReader
        Dim strGetXMLData As String
        Dim nav As XPathNavigator
        Dim xp As XPathNodeIterator
        Dim strQuery As String
        Dim ds As DataSet
        Dim i As Integer

        ms = New MemoryStream
        sw = New StreamWriter(ms)
        sr = New StreamReader(ms)
        strGetXMLData = ""
        ds = New DataSet
        i = 0

        Try
            Dim xdoc As New XPathDocument(objCurrentSchema.fileName)
            nav = xdoc.CreateNavigator
            strQuery = "/audits/audit["

            strQuery = strQuery & "@name=" & xpathLiteral(objCurrentAudit.name)
            ' Index 0 of cmbDisposition and cmbType adds no condition.
            Select Case cmbDisposition.SelectedIndex
                Case 1
                    ' inbound only
                    strQuery = strQuery & " and @disposition='inbound'"
                Case 2
                    ' outbound only
                    strQuery = strQuery & " and @disposition='outbound'"
            End Select

            Select Case cmbType.SelectedIndex
                Case 1
                    'transaction
                    strQuery = strQuery & " and @type='trx'"
                Case 2
                    'set
                    strQuery = strQuery & " and @type='set'"
            End Select

            If cmbSetName.SelectedIndex > 0 Then
                strQuery += " and @setName=" & xpathLiteral(cmbSetName.SelectedItem)
            End If

            If cmbTrxName.SelectedIndex > 0 Then
                strQuery += " and @trxName=" & xpathLiteral(cmbTrxName.SelectedItem)
            End If

            If dtpStart.Value <> dtpStart.MinDate Then
                ' Int drops the time of day, so the bound is a whole serial day number; XPath
                ' relational operators compare as numbers, so the quoted value still compares
                ' numerically with @serialDate.
                strQuery += " and @serialDate>='" & Int(dtpStart.Value.ToOADate) & "'"
            End If

            If dtpEnd.Value <> dtpEnd.MaxDate Then
                strQuery += " and @serialDate<='" & Int(dtpEnd.Value.ToOADate) & "'"
            End If

            If txtDocument.Text <> "" Then
                strQuery += " and @document=" & xpathLiteral(txtDocument.Text)
            End If

            If txtWildCard.Text <> "" Then
                ' A node-set comparison is true when any one attribute of the audit equals the
                ' text.
                strQuery += " and @*=" & xpathLiteral(txtWildCard.Text)
            End If

            ' i counts only text boxes, so the i-th text box pairs with auditKeys(i) in the order
            ' setControls added them; key names go in as written, values through xpathLiteral.
            For Each c In Me.tlpAuditKeys.Controls
                If TypeOf c Is TextBox Then
                    If c.text <> "" Then
                        strQuery += " and @" & objCurrentAudit.auditKeys(i) & "=" & xpathLiteral(c.Text)
                    End If
                    i += 1
                End If

            Next

            strQuery = strQuery & "]"

            xp = nav.Select(strQuery)


            ' The matches are wrapped in a new root so that ReadXml sees one document.
            strGetXMLData = "<?xml version='1.0' encoding='utf-8'?>" & vbCrLf
            strGetXMLData = strGetXMLData & "<audits>" & vbCrLf
            Do While xp.MoveNext
                strGetXMLData = strGetXMLData & xp.Current.OuterXml & vbTab & vbCrLf
            Loop
            strGetXMLData = strGetXMLData & "</audits>"

            'now lets try to push it into a dataset.
            sw.Write(strGetXMLData)
            sw.Flush()

            ' The stream is rewound after writing, otherwise ReadXml would start at its end.
            ms.Position = 0

            ds.ReadXml(ms)

            ' With no table or no rows the grid is unbound and redrawn empty.
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    Me.dgvQueryResults.DataSource = ds
                    Me.dgvQueryResults.DataMember = "audit"
                    Me.dgvQueryResults.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                Else
                    Me.dgvQueryResults.DataSource = Nothing
                    Me.dgvQueryResults.Refresh()
                End If
            Else
                Me.dgvQueryResults.DataSource = Nothing
                Me.dgvQueryResults.Refresh()
            End If
        Catch
            MsgBox("An error occurred while running the query - Error is: " & Err.Description)
        End Try
    End Sub

    ' Gives text as an XPath string literal. XPath has no escape character, so text that holds
    ' both quote marks is split at each apostrophe and joined again with concat.
    Private Function xpathLiteral(ByVal text As String) As String
        If Not text.Contains("'") Then Return "'" & text & "'"
        If Not text.Contains("""") Then Return """" & text & """"
        ' For a'b"c this gives concat('a',"'",'b"c').
        Return "concat('" & text.Replace("'", "',""'"",'") & "')"
    End Function

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        Dim strTmp As String = GetSetting("DACSIAuditor", "Settings", "auditPath", "")
        frmSettings.ShowDialog()
        ' Schemas reload only when the saved folder path changed in the dialog.
        If strTmp <> GetSetting("DACSIAuditor", "Settings", "auditPath", "") Then init()
    End Sub

End Class
End Namespace
