Imports MySql.Data.MySqlClient
Public Class recuperarsenha
    ''' <summary>
    ''' The command, adapter and table are fields that live as long as the form and are reused by
    ''' every click. That is why Button1_Click clears both the table and the parameters before each
    ''' lookup.
    ''' </summary>
    Dim myCommand As New MySqlCommand
    Dim myAdapter As New MySqlDataAdapter
    Dim myData As New DataTable
    Dim SQL As String

    Private Sub recuperarsenha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each language code is checked on its own. A language1 other than these three leaves the
        ' designer's captions, while the messages in Button1_Click fall back to Portuguese.
        If language1 = "enus" Then
            Label3.Text = "RECOVER PASSWORD"
            Label1.Text = "E-mail of the account"
            Button1.Text = "Recover"
            Button2.Text = "Back"
        End If
        If language1 = "ptbr" Then
            Label3.Text = "RECUPERAR SENHA"
            Label1.Text = "E-mail da conta"
            Button1.Text = "Recuperar"
            Button2.Text = "Voltar"
        End If
        If language1 = "eses" Then
            Label3.Text = "RECUPERAR LA CONTRASEÑA"
            Label1.Text = "E-mail de la cuenta"
            Button1.Text = "Recuperar"
            Button2.Text = "Volver"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Fill adds to the rows already held. Without this, an unknown e-mail entered after a
        ' found one would still count one row and show the earlier login again.
        myData.Clear()
        Label2.Text = ""
        Dim conn As New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=dbuser;password=YOUR_DB_PASSWORD;database=Jalmevo"
        SQL = "SELECT username,password FROM users where email=@email"
        Try
            conn.Open()
            myCommand.Connection = conn
            myCommand.CommandText = SQL
            ' The reused command still holds the @email of the last click, and adding it again
            ' without clearing would give it two.
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@email", TextBox1.Text)
            myAdapter.SelectCommand = myCommand
            myAdapter.Fill(myData)
            ' Close runs only when all went well. The Finally below disposes the connection on
            ' every path, including the Exit Sub in Catch.
            conn.Close()
        Catch ex As MySqlException
            MsgBox("Direct IP erro : " & ex.Message)
            ' After a database error Label2 stays empty and neither answer is shown.
            Exit Sub
        Finally
            conn.Dispose()
        End Try

        If myData.Rows.Count = 0 Then
            ' Any language other than enus and eses, an empty one included, gets the Portuguese
            ' message.
            If language1 = "enus" Then
                MsgBox("No account has this e-mail.", MsgBoxStyle.Information)
            ElseIf language1 = "eses" Then
                MsgBox("Ninguna cuenta tiene este e-mail.", MsgBoxStyle.Information)
            Else
                MsgBox("Nenhuma conta tem este e-mail.", MsgBoxStyle.Information)
            End If
        Else
            If language1 = "enus" Then
                ' Only the first row is shown when several accounts share the e-mail. Item(0) and
                ' Item(1) follow the SELECT's order, username then password.
                Label2.Text = "Login: " & myData.Rows(0).Item(0).ToString & "   Password: " & myData.Rows(0).Item(1).ToString
            ElseIf language1 = "eses" Then
                Label2.Text = "Login: " & myData.Rows(0).Item(0).ToString & "   Contraseña: " & myData.Rows(0).Item(1).ToString
            Else
                Label2.Text = "Login: " & myData.Rows(0).Item(0).ToString & "   Senha: " & myData.Rows(0).Item(1).ToString
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The form is hidden, not closed, so the same instance with its last answer is reused when
        ' it is shown again.
        Me.Hide()
        login.Show()
    End Sub
End Class
