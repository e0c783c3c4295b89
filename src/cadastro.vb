Imports MySql.Data.MySqlClient
Public Class cadastro
    ''' <summary>
    ''' Connection field; the local conn declared inside Button1_Click shadows it, so the
    ''' registration queries never touch this instance.
    ''' </summary>
    Dim conn As New MySqlConnection
    ''' <summary>
    ''' One command object and one adapter are shared by all four queries in Button1_Click. Each
    ''' step reassigns Connection and CommandText and clears Parameters before adding its own, so
    ''' leftover parameters from the previous query never carry over.
    ''' </summary>
    Dim myCommand As New MySqlCommand
    Dim myAdapter As New MySqlDataAdapter
    ''' <summary>
    ''' myData is the target of the insert, myData3 receives the cod read-back, and myData7 is
    ''' reused by both duplicate checks (email, then username).
    ''' </summary>
    Dim myData As New DataTable
    Dim myData3 As New DataTable
    Dim myData5 As New DataTable
    Dim myData7 As New DataTable
    ''' <summary>
    ''' Holds the statement for the current step and is overwritten before every query.
    ''' </summary>
    Dim SQL As String
    Private WM_NCHITTEST As Integer = &H84
    Private HTCLIENT As Integer = &H1
    Private HTCAPTION As Integer = &H2

    ''' <summary>
    ''' Captions are chosen by exact comparison of language1 with "ptbr", "eses" or "enus"; any
    ''' other value leaves the designer text. Because the second block for each language runs later,
    ''' its Button1 text wins: for "enus", "Register" from the first block is replaced by "Create
    ''' account".
    ''' </summary>
    Private Sub cadastro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If language1 = "ptbr" Then
            Button1.Text = "Cadastrar"
        End If
        If language1 = "eses" Then
            Button1.Text = "Cadastrar"
        End If
        If language1 = "enus" Then
            Button1.Text = "Register"
        End If
        If language1 = "enus" Then
            Label1.Text = "Full name"
            Label4.Text = "Country"
            Label5.Text = "Login"
            Label6.Text = "Password"
            Label7.Text = "Repeat password"
            Button1.Text = "Create account"
            Label3.Text = "LET US KNOW YOU BETTER"
        End If
        If language1 = "ptbr" Then
            Label1.Text = "Nome"
            Label4.Text = "País"
            Label5.Text = "Login"
            Label6.Text = "Password"
            Label7.Text = "Repita password"
            Button1.Text = "Criar conta"
            Label3.Text = "Cadastro de nova conta"
        End If
        If language1 = "eses" Then
            Label1.Text = "Nome"
            Label4.Text = "País"
            Label5.Text = "Login"
            Label6.Text = "Password"
            Label7.Text = "Repetir password"
            Button1.Text = "Crear una cuenta"
            Label3.Text = "Registrar una cuenta nueva"

        End If

    End Sub
    ''' <summary>
    ''' Registration runs in a fixed order: validate the email format, reject a used email, reject a
    ''' used username, insert the row, read the new row's cod back by username, then hand the
    ''' credentials to the login form. Each query opens its own connection and disposes it in
    ''' Finally. The button is disabled for the duration and restored at the end, except where a
    ''' connection failure closes the form first.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Enabled = False
        Button1.Text = "....."
        ' The array holds only TextBox2's text, so the loop body runs exactly once; Exit Sub
        ' inside it leaves the whole handler, not just the loop.
        For Each address As String In New String() {TextBox2.Text}
            If RegexUtilities.IsValidEmail(address) Then


                ' Clearing first makes the row count below reflect only this lookup.
                myData7.Clear()

                ' Local connection that shadows the field; it is disposed at the end of this step
                ' and reassigned later for the insert.
                Dim conn As New MySqlConnection
                conn.ConnectionString = "server=" & servidorbd & ";user id=DB_USER_PLACEHOLDER;password=DB_PASSWORD_PLACEHOLDER;database=Jalmevo"
                SQL = "SELECT username,email from users where email=@email;"
                Try
                    conn.Open()
                    Try
                        myCommand.Connection = conn
                        myCommand.CommandText = SQL
                        myCommand.Parameters.Clear()
                        myCommand.Parameters.AddWithValue("@email", TextBox2.Text)
                        myAdapter.SelectCommand = myCommand
                        ' If the query throws, the empty inner Catch leaves myData7 with no rows,
                        ' and the code proceeds as though no user has this email.
                        myAdapter.Fill(myData7)
                    Catch ex2 As MySqlException
                    End Try
                    conn.Close()
                Catch ex As MySqlException
                    Me.Close()
                    Exit Sub
                Finally
                    conn.Dispose()
                End Try

                ' Zero rows means the email is free. For example, with one existing user holding
                ' that email, Count is 1 and the "E-mail in use" branch runs instead.
                If myData7.Rows.Count = 0 Then
                    myData7.Clear()

                    Dim conn2 As New MySqlConnection
                    conn2.ConnectionString = "server=" & servidorbd & ";user id=DB_USER_PLACEHOLDER;password=DB_PASSWORD_PLACEHOLDER;database=Jalmevo"
                    ' The same table and command are reused for the username check; matching is by
                    ' exact parameter value from TextBox3.
                    SQL = "SELECT username,email from users where username=@username;"
                    Try
                        conn2.Open()
                        Try
                            myCommand.Connection = conn2
                            myCommand.CommandText = SQL
                            myCommand.Parameters.Clear()
                            myCommand.Parameters.AddWithValue("@username", TextBox3.Text)
                            myAdapter.SelectCommand = myCommand
                            myAdapter.Fill(myData7)
                        Catch ex2 As MySqlException
                        End Try
                        conn2.Close()
                    Catch ex As MySqlException
                        Me.Close()
                        Exit Sub
                    Finally
                        conn2.Dispose()
                    End Try

                    ' Reached only when both the email and the username lookups returned no rows.
                    If myData7.Rows.Count = 0 Then
                        myData.Clear()

                        ' The earlier local connection was disposed, so a new object is assigned
                        ' to the same variable before opening.
                        conn = New MySqlConnection
                        conn.ConnectionString = "server=" & servidorbd & ";user id=DB_USER_PLACEHOLDER;password=DB_PASSWORD_PLACEHOLDER;database=Jalmevo"
                        ' datacadastro is filled by the server's now(), while expira gets a
                        ' constant literal, so every new account starts with the same expira
                        ' value.
                        SQL = "insert into users (nome,estado,email,username,password,datacadastro,expira) values (@nome,@estado,@email,@username,@password,now(),'2014-12-30');"
                        Try
                            conn.Open()
                            Try
                                myCommand.Connection = conn
                                myCommand.CommandText = SQL
                                myCommand.Parameters.Clear()
                                myCommand.Parameters.AddWithValue("@nome", TextBox1.Text)
                                myCommand.Parameters.AddWithValue("@estado", ComboBox1.Text)
                                myCommand.Parameters.AddWithValue("@email", TextBox2.Text)
                                myCommand.Parameters.AddWithValue("@username", TextBox3.Text)
                                myCommand.Parameters.AddWithValue("@password", TextBox4.Text)
                                myAdapter.SelectCommand = myCommand
                                ' The INSERT is executed through the adapter's Fill; it returns no
                                ' result set, so myData stays empty, and the row is written as the
                                ' command runs.
                                myAdapter.Fill(myData)
                            Catch ex2 As MySqlException
                                ' Unlike the lookups, insert failures only show a message and
                                ' execution continues to the read-back step.
                                MsgBox("Direct IP erro : " + ex2.Message)
                            End Try
                            conn.Close()
                        Catch ex As MySqlException
                            MessageBox.Show("Direct IP erro : " + ex.Message)
                        Finally
                            conn.Dispose()
                        End Try
                        Dim conn3 As New MySqlConnection
                        conn3.ConnectionString = "server=" & servidorbd & ";user id=DB_USER_PLACEHOLDER;password=DB_PASSWORD_PLACEHOLDER;database=Jalmevo"
                        ' The cod read-back decides success: the confirmation and handoff happen
                        ' only if a row with this username is found after the insert.
                        SQL = "SELECT cod from users where username=@username;"
                        myData3.Clear()

                        Try
                            conn3.Open()
                            Try
                                myCommand.Connection = conn3
                                myCommand.CommandText = SQL
                                myCommand.Parameters.Clear()
                                myCommand.Parameters.AddWithValue("@username", TextBox3.Text)
                                myAdapter.SelectCommand = myCommand
                                ' If this query fails or the insert did not write a row, myData3
                                ' stays empty, no message is shown, and the handler falls through
                                ' to re-enable the button.
                                myAdapter.Fill(myData3)
                            Catch ex2 As MySqlException

                            End Try
                            conn3.Close()
                        Catch ex As MySqlException
                            Me.Close()
                            Exit Sub
                        Finally
                            conn3.Dispose()
                        End Try
                        ' On success this form is hidden rather than closed, the login form is
                        ' shown, and its two text boxes are prefilled with the new username and
                        ' password from TextBox3 and TextBox4.
                        If myData3.Rows.Count > 0 Then
                            Me.Hide()
                            login.Show()
                            login.TextBox1.Text = TextBox3.Text
                            login.TextBox2.Text = TextBox4.Text
                            If language1 = "ptbr" Then
                                MsgBox("Conta cadastrada, bom jogo!!!", MsgBoxStyle.Information)
                            End If
                            If language1 = "enus" Then
                                MsgBox("Account registered, play now!", MsgBoxStyle.Information)
                            End If
                            If language1 = "eses" Then
                                MsgBox("Cuenta registrada juego, bueno!", MsgBoxStyle.Information, )
                            End If
                        End If
                    Else
                        ' The username lookup found a row; nothing is written and the user can
                        ' edit TextBox3 and press again.
                        If language1 = "ptbr" Then
                            MsgBox("Login em uso, tente outro.", MsgBoxStyle.Information)

                        End If
                        If language1 = "enus" Then
                            MsgBox("Login in use, try another.", MsgBoxStyle.Information)

                        End If
                        If language1 = "eses" Then
                            MsgBox("Login en uso, pruebe con otro.", MsgBoxStyle.Information)

                        End If

                    End If
                Else
                    ' The email lookup found a row, so the username check and the insert are
                    ' skipped.
                    If language1 = "ptbr" Then
                        MsgBox("E-mail em uso, tente outro.", MsgBoxStyle.Information)

                    End If
                    If language1 = "enus" Then
                        MsgBox("E-mail in use, try another.", MsgBoxStyle.Information)

                    End If
                    If language1 = "eses" Then
                        MsgBox("E-mail en uso, pruebe con otro.", MsgBoxStyle.Information)

                    End If

                End If
            Else
                ' The email text failed RegexUtilities.IsValidEmail; no database call is made in
                ' this branch.
                If language1 = "ptbr" Then
                    MsgBox("E-mail em uso, tente outro.", MsgBoxStyle.Information)

                End If
                If language1 = "eses" Then
                    MsgBox("La dirección de correo electrónico que has introducido no fue reconocido como una forma de correo electrónico válida, pruebe con otro", MsgBoxStyle.Information)

                End If

                If language1 = "enus" Then
                    MsgBox("The email address you entered was not recognized as a form of valid e-mail, try another", MsgBoxStyle.Information)
                End If

            End If

        Next
        ' Runs after every path that did not exit, including successful registration while the
        ' form is hidden. The next Timer1 tick recomputes Enabled from the fields anyway.
        Button1.Enabled = True
        If language1 = "ptbr" Then
            Button1.Text = "Cadastrar"

        End If
        If language1 = "eses" Then
            Button1.Text = "Cadastrar"

        End If
        If language1 = "enus" Then
            Button1.Text = "Register"

        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each tick walks the fields in a fixed order (name, email, country, login, password,
    ''' confirmation) and stops at the first failing one, setting Label8 to its prompt and disabling
    ''' Button1. Button1 is enabled only when all pass and TextBox5 equals TextBox4. For example, a
    ''' filled name with an empty email shows "ENTER A VALID EMAIL ADDRESS" in English and keeps the
    ''' button off. Because it runs on every tick, it overrides whatever Enabled state the click
    ''' handler left.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If TextBox1.Text = "" Then
            Button1.Enabled = False
            If language1 = "ptbr" Then
                Label8.Text = "DIGITE UM NOME COMPLETO"
            End If
            If language1 = "eses" Then
                Label8.Text = "Escriba un nombre completo"
            End If
            If language1 = "enus" Then
                Label8.Text = "ENTER A FULL NAME"
            End If
        Else

            ' Only emptiness is checked here; the email format is checked on click.
            If TextBox2.Text = "" Then
                Button1.Enabled = False
                If language1 = "ptbr" Then
                    Label8.Text = "DIGITE UM EMAIL VÁLIDO"

                End If

                If language1 = "enus" Then
                    Label8.Text = "ENTER A VALID EMAIL ADDRESS"

                End If
                If language1 = "eses" Then
                    Label8.Text = "Introduzca una dirección de correo electrónico válida"
                End If
            Else

                ' Only the exact prompt text blocks progress; any other text, including an empty
                ' combo box, passes this check.
                If ComboBox1.Text = "selecione um estado" Then
                    Button1.Enabled = False
                    If language1 = "ptbr" Then
                        Label8.Text = "SELECIONE UM PAÍS"
                    End If
                    If language1 = "enus" Then
                        Label8.Text = "SELECT A COUNTRY"
                    End If
                    If language1 = "eses" Then
                        Label8.Text = "SELECCIONE UN PAÍS"
                    End If
                Else
                    If TextBox3.Text = "" Then
                        Button1.Enabled = False
                        If language1 = "ptbr" Then
                            Label8.Text = "LOGIN"
                        End If
                        If language1 = "enus" Then
                            Label8.Text = "LOGIN"
                        End If
                        If language1 = "eses" Then
                            Label8.Text = "LOGIN"
                        End If
                    Else

                        ' For "eses" the password prompt is an empty string, so the Label8 text
                        ' does not change to a prompt while the button is still disabled.
                        If TextBox4.Text = "" Then
                            Button1.Enabled = False
                            If language1 = "ptbr" Then
                                Label8.Text = "SENHA"
                            End If
                            If language1 = "enus" Then
                                Label8.Text = "PASSWORD"
                            End If
                            If language1 = "eses" Then
                                Label8.Text = ""
                            End If
                        Else
                            ' Reached only with all earlier fields non-empty; matching passwords
                            ' clear Label8 for the three known languages.
                            If TextBox5.Text = TextBox4.Text Then
                                Button1.Enabled = True
                                If language1 = "ptbr" Then
                                    Label8.Text = ""
                                End If
                                If language1 = "enus" Then
                                    Label8.Text = ""
                                End If
                                If language1 = "eses" Then
                                    Label8.Text = ""
                                End If
                            Else

                                If language1 = "ptbr" Then
                                    Label8.Text = "AS SENHAS NÃO SÃO IGUAIS"

                                End If

                                If language1 = "enus" Then
                                    Label8.Text = "THE PASSWORDS ARE NOT EQUAL."

                                End If

                                If language1 = "eses" Then
                                    Label8.Text = "Las contraseñas no son iguales."

                                End If

                                ' A mismatch keeps registration blocked until the two password
                                ' boxes match on a later tick.
                                Button1.Enabled = False

                            End If
                        End If

                    End If
                End If
                

            End If

        End If
        


    End Sub

    ''' <summary>
    ''' Enter is turned into a simulated Tab, so pressing Enter moves focus to the next control in
    ''' tab order; the same pattern is repeated for the combo box and TextBox2 through TextBox5.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Picking a country advances focus at once, without waiting for Enter.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub


    ''' <summary>
    ''' Closes the login form as well before closing this one.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        login.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Bound to Button2 through Handles; the Button2_Click method above has no Handles clause, so
    ''' it is not connected to any event.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
