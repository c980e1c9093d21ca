' Drives the real Form1 on the X display: what a click opens, a message box or the file dialog, is closed here.
Public Module Ui

    Public Function ShownForm1() As SyteVel.Form1
        Dim Form As New SyteVel.Form1
        Form.Show()
        Return Form
    End Function

    ' Runs Action and returns what it showed: the text of each message box and the title of each other new window.
    ' A window that is not a message box goes to Answer, or is closed.
    Public Function Showing(ByVal Action As Action, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim Before As Form() = Application.OpenForms.Cast(Of Form).ToArray()
        Dim Shown As New List(Of String)
        Dim Ticker As New Timer With {.Interval = 100}
        AddHandler Ticker.Tick, Sub()
                                    For Each Other As Form In Application.OpenForms
                                        If Before.Contains(Other) OrElse Not Other.Visible Then Continue For
                                        Dim Message As FieldInfo = Other.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                        Shown.Add(If(Message Is Nothing, Other.Text, CStr(Message.GetValue(Other))))
                                        If Message Is Nothing AndAlso Answer IsNot Nothing Then Answer(Other) Else Other.Close()
                                        Exit For
                                    Next
                                End Sub
        Ticker.Start()
        Action()
        Ticker.Dispose()
        Return Shown
    End Function

    Public Function Press(ByVal Form As Form, ByVal Button As String, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Return Showing(AddressOf CType(Form.Controls(Button), Button).PerformClick, Answer)
    End Function

    Public Function Query(ByVal Form As Form, ByVal Sql As String) As List(Of String)
        Form.Controls("txtSQL").Text = Sql
        Return Press(Form, "btnQuery")
    End Function

    ' A new SQLite file with the table Items: (1, Pen), (2, Ink).
    Public Function NewDatabase() As String
        Dim Path As String = IO.Path.GetTempFileName()
        Execute(Path, "create table Items(Id integer primary key, Name text); insert into Items(Name) values ('Pen'), ('Ink');")
        Return Path
    End Function

    Public Function Execute(ByVal Path As String, ByVal Sql As String) As Object
        Using Conn As New SqliteConnection("Data Source=" & Path), Cmd As New SqliteCommand(Sql, Conn)
            Conn.Open()
            Return Cmd.ExecuteScalar()
        End Using
    End Function

End Module
