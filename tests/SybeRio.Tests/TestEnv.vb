' Test helpers: the database the program signs in to, and the modal message boxes and dialogs that a job opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestEnv
    ''' <summary>Signs the program in as frm_Login does: the server name and the keyword of tcmsdata
    ''' (run-tests.sh creates the database with the installers; GARRIBEX_SERVER, GARRIBEX_KEYWORD).</summary>
    Friend Sub UseTestDatabase()
        SERVER_NAME = If(Environment.GetEnvironmentVariable("GARRIBEX_SERVER"), "localhost")
        PASSWORD = If(Environment.GetEnvironmentVariable("GARRIBEX_KEYWORD"), "testkey")
        LOGIN_ID = "admin"
    End Sub

    ''' <summary>Runs a statement through the program's own clsSQL.</summary>
    Friend Function Query(sql As String) As DataTable
        Return New clsSQL().SQLQuerys(sql).Tables(0)
    End Function

    ''' <summary>Runs a statement with ? parameters on the program's own ODBC connection (test data).</summary>
    Friend Sub Exec(ByVal sql As String, ByVal ParamArray values As Object())
        Dim con As System.Data.Odbc.OdbcConnection = New clsDB().connectODBC(DRIVER, DATABASE)
        Try
            Dim cmd As New System.Data.Odbc.OdbcCommand(sql, con)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, v)
            Next
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>Calls a grid's CellContentClick handler of a form as a click on (column, row) would.</summary>
    Friend Sub ClickCell(ByVal form As Form, ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer)
        form.GetType().GetMethod(grid.Name & "_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(form, New Object() {grid, New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub

    ''' <summary>The index of the grid row whose column holds value.</summary>
    Friend Function RowOf(ByVal grid As DataGridView, ByVal column As String, ByVal value As Object) As Integer
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(column).Value) = CStr(value)).Index
    End Function

    ''' <summary>One sheet of a saved workbook (Excel 2003 XML): "A1" → the cell's text, or its formula.</summary>
    Friend Function Sheet(ByVal file As String, Optional ByVal index As Integer = 1) As Dictionary(Of String, String)
        Dim ss As Xml.Linq.XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim cells As New Dictionary(Of String, String)
        Dim r As Integer = 0
        For Each row As Xml.Linq.XElement In Xml.Linq.XDocument.Load(file).Root.Elements(ss + "Worksheet")(index - 1).Descendants(ss + "Row")
            r = If(row.Attribute(ss + "Index") Is Nothing, r + 1, CInt(row.Attribute(ss + "Index").Value))
            Dim c As Integer = 0
            For Each cell As Xml.Linq.XElement In row.Elements(ss + "Cell")
                c = If(cell.Attribute(ss + "Index") Is Nothing, c + 1, CInt(cell.Attribute(ss + "Index").Value))
                Dim col As String = If(c > 26, ChrW(64 + (c - 1) \ 26), "") & ChrW(65 + (c - 1) Mod 26)
                cells(col & r) = If(cell.Attribute(ss + "Formula") IsNot Nothing, cell.Attribute(ss + "Formula").Value, cell.Value)
            Next
        Next
        Return cells
    End Function

    ''' <summary>The main window as the program starts it (login screen shown as an MDI child).</summary>
    Friend Function StartMainWindow() As MainWindow
        Dim main As New MainWindow()
        main.Show()
        Application.DoEvents()
        Return main
    End Function
End Module

''' <summary>Answers every modal message box (recording its text) and hands other modal dialogs to OnDialog,
''' from a WinForms timer that runs inside their modal loops.</summary>
Friend Class ModalAnswerer
    Implements IDisposable
    Private ReadOnly timer As New Timer With {.Interval = 50}
    Public ReadOnly Messages As New List(Of String)
    ' None: press the first button (OK or Yes); else close the box with this result
    Public Answer As DialogResult = DialogResult.None
    Public OnDialog As Action(Of Form)

    Public Sub New(Optional answer As DialogResult = DialogResult.None, Optional onDialog As Action(Of Form) = Nothing)
        Me.Answer = answer
        Me.OnDialog = onDialog
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                If Answer = DialogResult.None Then
                    f.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First().PerformClick()
                Else
                    f.DialogResult = Answer
                End If
            ElseIf OnDialog IsNot Nothing Then
                OnDialog(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
