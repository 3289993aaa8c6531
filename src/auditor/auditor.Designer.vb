Namespace auditor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class auditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSchema = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbAudit = New System.Windows.Forms.ComboBox
        Me.tlpAuditKeys = New System.Windows.Forms.TableLayoutPanel
        Me.btnRunQuery = New System.Windows.Forms.Button
        Me.pnlSchema = New System.Windows.Forms.Panel
        Me.btnSettings = New System.Windows.Forms.Button
        Me.dgvQueryResults = New System.Windows.Forms.DataGridView
        Me.pnlQuery = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbTrxName = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtpStart = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbSetName = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDocument = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbDisposition = New System.Windows.Forms.ComboBox
        Me.txtWildCard = New System.Windows.Forms.TextBox
        Me.lblWildCard = New System.Windows.Forms.Label
        Me.pnlSchema.SuspendLayout()
        CType(Me.dgvQueryResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlQuery.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Schema"
        '
        'cmbSchema
        '
        Me.cmbSchema.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSchema.FormattingEnabled = True
        Me.cmbSchema.Location = New System.Drawing.Point(85, 11)
        Me.cmbSchema.Name = "cmbSchema"
        Me.cmbSchema.Size = New System.Drawing.Size(258, 21)
        Me.cmbSchema.TabIndex = 2
        Me.cmbSchema.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Audit"
        '
        'cmbAudit
        '
        Me.cmbAudit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAudit.FormattingEnabled = True
        Me.cmbAudit.Location = New System.Drawing.Point(85, 43)
        Me.cmbAudit.Name = "cmbAudit"
        Me.cmbAudit.Size = New System.Drawing.Size(258, 21)
        Me.cmbAudit.TabIndex = 4
        Me.cmbAudit.Tag = ""
        '
        'tlpAuditKeys
        '
        Me.tlpAuditKeys.AutoScroll = True
        Me.tlpAuditKeys.AutoSize = True
        Me.tlpAuditKeys.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpAuditKeys.BackColor = System.Drawing.SystemColors.Control
        Me.tlpAuditKeys.ColumnCount = 2
        Me.tlpAuditKeys.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpAuditKeys.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpAuditKeys.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpAuditKeys.Location = New System.Drawing.Point(0, 200)
        Me.tlpAuditKeys.MaximumSize = New System.Drawing.Size(0, 175)
        Me.tlpAuditKeys.MinimumSize = New System.Drawing.Size(0, 175)
        Me.tlpAuditKeys.Name = "tlpAuditKeys"
        Me.tlpAuditKeys.RowCount = 1
        Me.tlpAuditKeys.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpAuditKeys.Size = New System.Drawing.Size(814, 175)
        Me.tlpAuditKeys.TabIndex = 2
        '
        'btnRunQuery
        '
        Me.btnRunQuery.Location = New System.Drawing.Point(371, 10)
        Me.btnRunQuery.Name = "btnRunQuery"
        Me.btnRunQuery.Size = New System.Drawing.Size(81, 54)
        Me.btnRunQuery.TabIndex = 6
        Me.btnRunQuery.Text = "Run Query"
        Me.btnRunQuery.UseVisualStyleBackColor = True
        '
        'pnlSchema
        '
        Me.pnlSchema.AutoSize = True
        Me.pnlSchema.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlSchema.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSchema.Controls.Add(Me.btnSettings)
        Me.pnlSchema.Controls.Add(Me.cmbSchema)
        Me.pnlSchema.Controls.Add(Me.btnRunQuery)
        Me.pnlSchema.Controls.Add(Me.Label1)
        Me.pnlSchema.Controls.Add(Me.Label2)
        Me.pnlSchema.Controls.Add(Me.cmbAudit)
        Me.pnlSchema.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSchema.Location = New System.Drawing.Point(0, 0)
        Me.pnlSchema.MinimumSize = New System.Drawing.Size(2, 75)
        Me.pnlSchema.Name = "pnlSchema"
        Me.pnlSchema.Size = New System.Drawing.Size(814, 75)
        Me.pnlSchema.TabIndex = 0
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(469, 11)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(81, 53)
        Me.btnSettings.TabIndex = 9
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'dgvQueryResults
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Info
        Me.dgvQueryResults.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvQueryResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvQueryResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvQueryResults.Location = New System.Drawing.Point(0, 375)
        Me.dgvQueryResults.Name = "dgvQueryResults"
        Me.dgvQueryResults.Size = New System.Drawing.Size(814, 172)
        Me.dgvQueryResults.TabIndex = 8
        '
        'pnlQuery
        '
        Me.pnlQuery.AutoSize = True
        Me.pnlQuery.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlQuery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlQuery.Controls.Add(Me.lblWildCard)
        Me.pnlQuery.Controls.Add(Me.txtWildCard)
        Me.pnlQuery.Controls.Add(Me.Label9)
        Me.pnlQuery.Controls.Add(Me.cmbTrxName)
        Me.pnlQuery.Controls.Add(Me.Label8)
        Me.pnlQuery.Controls.Add(Me.dtpEnd)
        Me.pnlQuery.Controls.Add(Me.Label7)
        Me.pnlQuery.Controls.Add(Me.dtpStart)
        Me.pnlQuery.Controls.Add(Me.Label6)
        Me.pnlQuery.Controls.Add(Me.cmbSetName)
        Me.pnlQuery.Controls.Add(Me.Label5)
        Me.pnlQuery.Controls.Add(Me.txtDocument)
        Me.pnlQuery.Controls.Add(Me.Label4)
        Me.pnlQuery.Controls.Add(Me.cmbType)
        Me.pnlQuery.Controls.Add(Me.Label3)
        Me.pnlQuery.Controls.Add(Me.cmbDisposition)
        Me.pnlQuery.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlQuery.Location = New System.Drawing.Point(0, 75)
        Me.pnlQuery.MinimumSize = New System.Drawing.Size(2, 125)
        Me.pnlQuery.Name = "pnlQuery"
        Me.pnlQuery.Size = New System.Drawing.Size(814, 125)
        Me.pnlQuery.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Trx Name"
        '
        'cmbTrxName
        '
        Me.cmbTrxName.FormattingEnabled = True
        Me.cmbTrxName.Items.AddRange(New Object() {"Any"})
        Me.cmbTrxName.Location = New System.Drawing.Point(85, 92)
        Me.cmbTrxName.Name = "cmbTrxName"
        Me.cmbTrxName.Size = New System.Drawing.Size(121, 21)
        Me.cmbTrxName.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(358, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "End Date"
        '
        'dtpEnd
        '
        Me.dtpEnd.Location = New System.Drawing.Point(432, 35)
        Me.dtpEnd.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Size = New System.Drawing.Size(200, 20)
        Me.dtpEnd.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(358, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Start Date"
        '
        'dtpStart
        '
        Me.dtpStart.Location = New System.Drawing.Point(432, 8)
        Me.dtpStart.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpStart.Name = "dtpStart"
        Me.dtpStart.Size = New System.Drawing.Size(200, 20)
        Me.dtpStart.TabIndex = 15
        Me.dtpStart.Value = New Date(2012, 7, 25, 23, 59, 59, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Set Name"
        '
        'cmbSetName
        '
        Me.cmbSetName.FormattingEnabled = True
        Me.cmbSetName.Items.AddRange(New Object() {"Any"})
        Me.cmbSetName.Location = New System.Drawing.Point(85, 65)
        Me.cmbSetName.Name = "cmbSetName"
        Me.cmbSetName.Size = New System.Drawing.Size(121, 21)
        Me.cmbSetName.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(358, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Document"
        '
        'txtDocument
        '
        Me.txtDocument.Location = New System.Drawing.Point(432, 62)
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.Size = New System.Drawing.Size(222, 20)
        Me.txtDocument.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Type"
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Any", "Transaction", "Set"})
        Me.cmbType.Location = New System.Drawing.Point(85, 38)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(121, 21)
        Me.cmbType.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Disposition"
        '
        'cmbDisposition
        '
        Me.cmbDisposition.FormattingEnabled = True
        Me.cmbDisposition.Items.AddRange(New Object() {"Inbound/Outbound", "Inbound", "Outbound"})
        Me.cmbDisposition.Location = New System.Drawing.Point(85, 11)
        Me.cmbDisposition.Name = "cmbDisposition"
        Me.cmbDisposition.Size = New System.Drawing.Size(121, 21)
        Me.cmbDisposition.TabIndex = 7
        '
        'txtWildCard
        '
        Me.txtWildCard.Location = New System.Drawing.Point(432, 89)
        Me.txtWildCard.Name = "txtWildCard"
        Me.txtWildCard.Size = New System.Drawing.Size(222, 20)
        Me.txtWildCard.TabIndex = 21
        '
        'lblWildCard
        '
        Me.lblWildCard.AutoSize = True
        Me.lblWildCard.Location = New System.Drawing.Point(358, 92)
        Me.lblWildCard.Name = "lblWildCard"
        Me.lblWildCard.Size = New System.Drawing.Size(53, 13)
        Me.lblWildCard.TabIndex = 22
        Me.lblWildCard.Text = "Wild Card"
        '
        'auditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(814, 547)
        Me.Controls.Add(Me.dgvQueryResults)
        Me.Controls.Add(Me.tlpAuditKeys)
        Me.Controls.Add(Me.pnlQuery)
        Me.Controls.Add(Me.pnlSchema)
        Me.Name = "auditor"
        Me.Text = "CALRODOR Systems Integrator - Transaction Auditor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlSchema.ResumeLayout(False)
        Me.pnlSchema.PerformLayout()
        CType(Me.dgvQueryResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlQuery.ResumeLayout(False)
        Me.pnlQuery.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSchema As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbAudit As System.Windows.Forms.ComboBox
    Friend WithEvents tlpAuditKeys As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnRunQuery As System.Windows.Forms.Button
    Friend WithEvents pnlSchema As System.Windows.Forms.Panel
    Friend WithEvents dgvQueryResults As System.Windows.Forms.DataGridView
    Friend WithEvents pnlQuery As System.Windows.Forms.Panel
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDisposition As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbSetName As System.Windows.Forms.ComboBox
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbTrxName As System.Windows.Forms.ComboBox
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents lblWildCard As System.Windows.Forms.Label
    Friend WithEvents txtWildCard As System.Windows.Forms.TextBox

End Class
End Namespace
