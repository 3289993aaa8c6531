Imports System.IO
Imports Xunit

' The tests share the stored audit folder and the forms' default instances.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class AuditorTests
    ''' <summary>
    ''' Four audit records under two names: the three Orders records use sets B1, B2, B1 and trx
    ''' 850, 855, 850, and only PO3 is both inbound and at store 7.
    ''' </summary>
    Private Const Orders As String = "<audits>" &
        "<audit name='Orders' disposition='inbound' serialDate='41114' type='trx' setName='B1' trxName='850' document='PO1' customer='ACME'/>" &
        "<audit name='Orders' disposition='outbound' serialDate='41115' type='set' setName='B2' trxName='855' document='PO2' customer='ACME' store='12'/>" &
        "<audit name='Orders' disposition='inbound' serialDate='41116' type='trx' setName='B1' trxName='850' document='PO3' customer='Globex' store='7'/>" &
        "<audit name='Invoices' disposition='outbound' serialDate='41116' type='trx' setName='B3' trxName='810' document='INV1' invoice='7'/>" &
        "</audits>"
    ''' <summary>
    ''' A single-audit schema, used where a test needs a folder whose contents differ from Orders.
    ''' </summary>
    Private Const Shipping As String = "<audits><audit name='Ship Notices' disposition='outbound' serialDate='41116' type='trx' setName='B4' trxName='856' document='ASN1' carrier='UPS'/></audits>"

    ' Writes name and content pairs into a new folder.
    Private Shared Function WriteFolder(ParamArray files() As String) As String
        ' A random name gives each call its own folder, so each test lists only the files it
        ' wrote.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        ' Arguments are read as name and content pairs, so they come in even counts; with none the
        ' loop is skipped and the folder stays empty.
        For i = 0 To files.Length - 1 Step 2
            File.WriteAllText(Path.Combine(folder, files(i)), files(i + 1))
        Next
        Return folder
    End Function

    Private Shared Sub UseFolder(ParamArray files() As String)
        ' Stores the new folder in the auditPath setting that init is expected to read.
        SaveSetting("DACSIAuditor", "Settings", "auditPath", WriteFolder(files))
    End Sub

    Private Shared Function Find(Of T As Control)(f As Form, name As String) As T
        ' Searching all children reaches controls nested in panels; the first match is taken, and
        ' indexing fails if there is none.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Items(f As Form, name As String) As String()
        Return Find(Of ComboBox)(f, name).Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    Private Shared Function Rows(f As Form) As Integer
        ' Skips the grid's placeholder row for new entries so only data rows are counted.
        Return Find(Of DataGridView)(f, "dgvQueryResults").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    ' Runs the action on the first open form that fits, from the message loop of the scan or of a modal dialog.
    Private Shared Function WhenOpen(fits As Func(Of Form, Boolean), action As Action(Of Form)) As Timer
        ' A WinForms timer ticks only while a message loop on this thread pumps, so the action
        ' runs inside init's loading loop or a modal box; one millisecond makes it fire on the
        ' first pump.
        Dim t As New Timer With {.Interval = 1}
        AddHandler t.Tick, Sub()
                               Dim found = Application.OpenForms.Cast(Of Form).FirstOrDefault(fits)
                               ' Stopping first makes the action run at most once.
                               If found IsNot Nothing Then t.Stop() : action(found)
                           End Sub
        t.Start()
        ' Returned so the caller can dispose it, which also stops it if no form ever fit.
        Return t
    End Function

    <Fact>
    Public Sub InitListsSchemasAndFillsTheChosenAuditsControls()
        UseFolder("orders.xml", Orders, "shipping.xml", Shipping)
        Using f As New auditor.auditor
            f.init()
            ' Sorted because the order of files in a folder is not fixed.
            Assert.Equal({"orders.xml", "shipping.xml"}, Items(f, "cmbSchema").OrderBy(Function(s) s))
            Find(Of ComboBox)(f, "cmbSchema").SelectedItem = "orders.xml"
            ' Three Orders records give one entry, so names are listed once each.
            Assert.Equal({"Orders", "Invoices"}, Items(f, "cmbAudit"))
            ' Records of one audit merge: each key, set and trx is listed once.
            Dim keys = Find(Of TableLayoutPanel)(f, "tlpAuditKeys").Controls.OfType(Of Label).Select(Function(l) l.Text)
            Assert.Equal({"customer", "store"}, keys)
            ' "Any" heads the list, then B1 and B2, with the repeated B1 merged.
            Assert.Equal({"Any", "B1", "B2"}, Items(f, "cmbSetName"))
            Assert.Equal({"Any", "850", "855"}, Items(f, "cmbTrxName"))
        End Using
    End Sub

    <Fact>
    Public Sub FolderSavedInSettingsIsTheOneInitLists()
        UseFolder("shipping.xml", Shipping)
        ' This folder is not saved yet; only the settings form's Save should make init list it.
        Dim folder = WriteFolder("orders.xml", Orders)
        Using s As New auditor.frmSettings
            ' Shown so the form's controls are created before they are filled and clicked.
            s.Show()
            Find(Of TextBox)(s, "txtAuditFolderPath").Text = folder
            Find(Of Button)(s, "btnSave").PerformClick()
        End Using
        Using f As New auditor.auditor
            f.init()
            Assert.Equal({"orders.xml"}, Items(f, "cmbSchema"))
        End Using
    End Sub

    <Fact>
    Public Sub InitAfterAFolderChangeListsOnlyTheNewSchemas()
        UseFolder("orders.xml", Orders)
        Using f As New auditor.auditor
            f.init()
            UseFolder("shipping.xml", Shipping)
            f.init()
            Assert.Equal({"shipping.xml"}, Items(f, "cmbSchema"))
            Assert.Equal({"Ship Notices"}, Items(f, "cmbAudit"))
            ' A schema file with no audit lists none.
            UseFolder("empty.xml", "<audits/>")
            f.init()
            Assert.Empty(Items(f, "cmbAudit"))
        End Using
    End Sub

    <Fact>
    Public Sub BrokenSchemaIsReportedAndSkipped()
        ' broken.xml is never closed, so it cannot be parsed; orders.xml must still be listed.
        UseFolder("broken.xml", "<audits><audit name='x'>", "orders.xml", Orders)
        Dim reported = False
        ' Closing the modal box lets init return, so the assertion can run.
        Using WhenOpen(Function(frm) frm.Modal, Sub(box)
                                                    reported = True
                                                    box.Close()
                                                End Sub)
            Using f As New auditor.auditor
                f.init()
                Assert.True(reported)
                Assert.Equal({"orders.xml"}, Items(f, "cmbSchema"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CancelOnTheLoadingDialogStopsTheLoad()
        ' Fifty copies named s0 to s49 make the load long enough to be cancelled partway.
        UseFolder(Enumerable.Range(0, 50).SelectMany(Function(i) {"s" & i & ".xml", Shipping}).ToArray())
        Dim cancel = Sub(frm As Form) Find(Of Button)(frm, "btnCancel").PerformClick()
        ' The Visible check waits until the loading dialog is shown before clicking Cancel.
        Using t = WhenOpen(Function(frm) frm.Name = "frmLoadStatus" AndAlso frm.Visible, cancel), f As New auditor.auditor
            f.init()
            ' A cancelled load keeps what it read so far: at least one schema, but not all fifty.
            Assert.InRange(Items(f, "cmbSchema").Length, 1, 49)
            ' The next load is not cancelled by the last one's Cancel.
            f.init()
            Assert.Equal(50, Items(f, "cmbSchema").Length)
        End Using
    End Sub

    <Fact>
    Public Sub FailedQueryIsReported()
        ' With no schema in the folder, there is nothing to query.
        UseFolder()
        Dim reported = False
        Using t = WhenOpen(Function(frm) frm.Modal, Sub(box)
                                                        reported = True
                                                        box.Close()
                                                    End Sub), f As New auditor.auditor
            f.init()
            ' With an empty folder there is no schema, so the query is expected to raise a modal
            ' report.
            f.runQuery()
            Assert.True(reported)
        End Using
    End Sub

    <Fact>
    Public Sub RunQueryShowsTheMatchingRowsAndEachFilterNarrowsThem()
        UseFolder("orders.xml", Orders)
        Dim errors As New List(Of Exception)
        ' Gathers exceptions passed to Application.ThreadException while the form handles
        ' messages, so each query step can assert none occurred.
        Dim handler As Threading.ThreadExceptionEventHandler = Sub(o, e) errors.Add(e.Exception)
        AddHandler Application.ThreadException, handler
        Try
            Using f As New auditor.auditor
                f.Show()
                Dim query = Function()
                                f.runQuery()
                                f.Refresh()
                                ' Paint and grid messages are processed before the rows are
                                ' counted.
                                Application.DoEvents()
                                Assert.Empty(errors)
                                Return Rows(f)
                            End Function
                ' With no filters, all three Orders records are shown; the Invoices record belongs
                ' to another audit.
                Assert.Equal(3, query())
                ' Only inbound has two Orders records (PO1 and PO3), so the expected count of 2
                ' means index 1 filters on inbound.
                Find(Of ComboBox)(f, "cmbDisposition").SelectedIndex = 1
                Assert.Equal(2, query())
                Find(Of TextBox)(f, "txtDocument").Text = "PO3"
                Assert.Equal(1, query())
                ' Cleared so that the key filter below narrows the inbound rows on its own.
                Find(Of TextBox)(f, "txtDocument").Text = ""
                ' The second key box filters on the second key field, store.
                Find(Of TableLayoutPanel)(f, "tlpAuditKeys").Controls.OfType(Of TextBox)()(1).Text = "7"
                ' Of PO1 and PO3, only PO3 has store 7.
                Assert.Equal(1, query())
                Find(Of TextBox)(f, "txtWildCard").Text = "none"
                ' Filters add up: inbound, store 7 and the wildcard together leave no rows.
                Assert.Equal(0, query())
            End Using
        Finally
            ' Removed in Finally so the handler does not stay on Application for later tests.
            RemoveHandler Application.ThreadException, handler
        End Try
    End Sub
End Class
