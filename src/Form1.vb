Public Class Form1

    Private Sub btnBrowse_Click() Handles btnBrowse.Click
        'This procedure browse for Access DB file for query

        With ofdDB
            .Title = "Open Access Database File"
            .Filter = "Access Database|*.mdb;*.accdb"

            ' On cancel, the previous path is kept.
            If .ShowDialog() = DialogResult.OK Then
                txtDB.Text = .FileName
            End If

        End With

    End Sub

    Private Function ConnectionString() As String
        'This function build an OleDb connection string 
        'PS: You can adapt it to suit your needs

        Dim strProvider As String = "PROVIDER=Microsoft.ACE.OLEDB.12.0;"
        Dim strDataSource As String = KeyValue("DATA SOURCE", txtDB.Text)
        ' When left as Nothing, this concatenates as empty, so no password key is sent.
        Dim strPassword As String = Nothing

        'icase you need to modify the connection string
        'based on the database version you are using
        If txtPass.TextLength > 0 Then
            strPassword = KeyValue("Jet OLEDB:Database Password", txtPass.Text)
        End If

        Return strProvider & strDataSource & strPassword

    End Function

    Private Function KeyValue(ByVal strKey As String, ByVal strValue As String) As String
        'This function writes one key of the connection string, and quotes a value
        'that holds a semicolon, quote or equals sign so that it stays one value

        Dim sbPair As New Text.StringBuilder
        Common.DbConnectionStringBuilder.AppendKeyValuePair(sbPair, strKey, strValue)
        Return sbPair.ToString() & ";"

    End Function

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        'This process for excusing Access SQL

        Dim Conn As New OleDb.OleDbConnection
        Dim SqlCmd As New OleDb.OleDbCommand
        Dim DtAdpt As New OleDb.OleDbDataAdapter
        Dim DtTbl As New DataTable

        Dim strSQL As String = txtSQL.Text

        If txtDB.TextLength < 1 Then
            MsgBox("There is no database file selected. Please select one.")
            ' The dialog only fills the path; the user must press Query again to run.
            btnBrowse_Click()
            Exit Sub

        ElseIf txtSQL.TextLength < 1 Then
            MsgBox("There is no SQL Statement found.")
            txtSQL.Focus()
            Exit Sub
        End If

        Try
            'open connection to database file
            'and passes needed SQL Statement from user
            'the containt of the returned result will be handle 
            'based on the command type execute like for SELECT
            'the result will bind on the grid themn verified its rows
            '
            'On the other hand for INSERT, UPDATE and DELETE 
            'the rows affected will catch from return of function
            'ExecuteNonQuery() from OLeDbCommand class

            Conn.ConnectionString = ConnectionString()
            Conn.Open()
            SqlCmd.Connection = Conn
            SqlCmd.CommandText = strSQL
            ' Remove(6) keeps only the first six characters, so "select * from T" gives "select".
            ' Input shorter than six characters throws here and ends in the error message below.
            ' Leading spaces give "Unknown syntax".
            Dim strCom As String = txtSQL.Text.Remove(6)

            ' The True argument ignores case, so "Select" and "SELECT" both match.
            If String.Compare(strCom, "SELECT", True) = 0 Then
                DtAdpt.SelectCommand = SqlCmd
                DtAdpt.Fill(DtTbl)
                dgvData.RowHeadersVisible = False
                dgvData.DataSource = DtTbl
                ' AllowUserToAddRows is False, so no blank new-row line is added to this count.
                lblRows.Text = dgvData.RowCount

            ElseIf String.Compare(strCom, "INSERT", True) = 0 Then
                lblRows.Text = SqlCmd.ExecuteNonQuery()

            ElseIf String.Compare(strCom, "UPDATE", True) = 0 Then
                lblRows.Text = SqlCmd.ExecuteNonQuery()

            ElseIf String.Compare(strCom, "DELETE", True) = 0 Then
                lblRows.Text = SqlCmd.ExecuteNonQuery()

            Else
                MsgBox("Unknown syntax")

            End If

            Conn.Close()

        Catch ex As Exception
            Conn.Close()
            MsgBox("Error: " & ex.Message)
        End Try

    End Sub

End Class
