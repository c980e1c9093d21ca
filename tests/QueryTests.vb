''' <summary>
''' Checks what pressing btnQuery does for each kind of SQL, using a fresh temporary SQLite file
''' holding Items (1, Pen), (2, Ink) and a freshly shown Form1. xUnit builds a new instance for each
''' test, so the field initialisers create both the file and the form before the constructor points
''' txtDB at the file. Dispose then closes the form before deleting the file. Each test types into
''' txtSQL, presses the button, and checks the messages and windows shown, the grid, lblRows or the
''' file itself.
''' </summary>
Public Class QueryTests
    Implements IDisposable

    Private ReadOnly Path As String = NewDatabase()
    Private ReadOnly Form As SyteVel.Form1 = ShownForm1()

    Public Sub New()
        Form.Controls("txtDB").Text = Path
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        IO.File.Delete(Path)
    End Sub

    <Fact>
    Public Sub SelectFillsTheGridAndCountsItsRows()
        Assert.Empty(Query(Form, "select * from Items"))
        Dim Grid = CType(Form.Controls("dgvData"), DataGridView)
        Assert.Equal({"Id", "Name"}, Grid.Columns.Cast(Of DataGridViewColumn).Select(Function(Column) Column.HeaderText))
        Assert.Equal({"Pen", "Ink"}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(Row) CStr(Row.Cells("Name").Value)))
        Assert.Equal("2", Form.Controls("lblRows").Text)
    End Sub

    <Fact>
    Public Sub InsertUpdateAndDeleteShowTheRowsAffected()
        Assert.Empty(Query(Form, "INSERT into Items(Name) values ('Cap')"))
        Assert.Equal("1", Form.Controls("lblRows").Text)
        ' Every row matches (Pen, Ink and Cap), so three rows are counted.
        Assert.Empty(Query(Form, "Update Items set Name = Name || '!'"))
        Assert.Equal("3", Form.Controls("lblRows").Text)
        ' Ids 1 and 2 are below 3, leaving only Cap!.
        Assert.Empty(Query(Form, "delete from Items where Id < 3"))
        Assert.Equal("2", Form.Controls("lblRows").Text)
        Assert.Equal("Cap!", Execute(Path, "select group_concat(Name) from Items"))
    End Sub

    <Fact>
    Public Sub NoDatabaseWarnsThenOpensTheDialog()
        Form.Controls("txtDB").Text = ""
        ' The dialog's title is recorded as well, because Showing closes the warning first and
        ' catches the dialog on a later tick.
        Assert.Equal({"There is no database file selected. Please select one.", "Open Access Database File"}, Query(Form, "select * from Items"))
    End Sub

    <Fact>
    Public Sub NoSqlWarnsAndFocusesTheSqlBox()
        Assert.Equal({"There is no SQL Statement found."}, Query(Form, ""))
        Assert.True(Form.Controls("txtSQL").Focused)
    End Sub

    <Theory>
    <InlineData("create table Others(Id integer)", "Unknown syntax")>
    <InlineData("select * from Others", "Error: SQLite error")>
    <InlineData("sel", "Error: ")>
    Public Sub OtherStatementsAndErrorsAreReported(ByVal Sql As String, ByVal Message As String)
        Dim Shown = Query(Form, Sql)
        Assert.StartsWith(Message, Shown.Single())
        ' In every case no table Others exists afterwards; SQLite returns count(*) as a Long,
        ' hence 0L.
        Assert.Equal(0L, Execute(Path, "select count(*) from sqlite_master where name = 'Others'"))
    End Sub

    <Fact>
    Public Sub ThePasswordIsSentOnlyWhenGiven()
        Dim ConnectionString As MethodInfo = GetType(SyteVel.Form1).GetMethod("ConnectionString", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Equal("PROVIDER=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & Path & ";", ConnectionString.Invoke(Form, Nothing))
        Form.Controls("txtPass").Text = "secret"
        Assert.Equal("PROVIDER=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & Path & ";Jet OLEDB:Database Password=secret;", ConnectionString.Invoke(Form, Nothing))
    End Sub

End Class
