' Creating an account (cadastro) and recovering a password (recuperarsenha).
<Collection("forms")>
Public Class AccountTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance, so this runs before every one. In LIKE, \_ is a literal
    ''' underscore, so only names and e-mails starting with "t_new" are removed, which covers t_new,
    ''' t_new_taken, t_new_lost and t_new_nobody left by earlier runs.
    ''' </summary>
    Public Sub New()
        Global.Jalmevo.My.MySettings.Default.lang = "ptbr"
        Db.Query("DELETE FROM users WHERE username LIKE 't\_new%' OR email LIKE 't\_new%'")
    End Sub

    ''' <summary>
    ''' Tests point servidorbd at an unreachable port, and putting it back here keeps that out of
    ''' the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        servidorbd = "dbserver.example"
    End Sub

    ''' <summary>
    ''' cadastro is reached the way a user reaches it, through login's Button5.
    ''' </summary>
    Private Function OpenCadastro() As cadastro
        Dim form As login = Ui.StartLogin()
        Ui.Run(Sub() form.Button5.PerformClick())
        Return Ui.Run(Function() Forms.cadastro)
    End Function

    ''' <summary>
    ''' Fills all six fields with matching passwords. The wait makes the test fail here rather than
    ''' at the click if the form still finds something missing.
    ''' </summary>
    Private Sub Fill(ByVal form As cadastro, ByVal email As String, ByVal username As String)
        Ui.Run(Sub()
                   form.TextBox1.Text = "Nova Pessoa"
                   form.TextBox2.Text = email
                   form.ComboBox1.Text = "Acre"
                   form.TextBox3.Text = username
                   form.TextBox4.Text = "senha1"
                   form.TextBox5.Text = "senha1"
               End Sub)
        Assert.True(Ui.WaitFor(Function() form.Button1.Enabled))
    End Sub

    <Fact>
    Public Sub ANewAccountIsStoredAndLoginComesBackWithIt()
        Dim form As cadastro = OpenCadastro()
        Fill(form, "t_new@example.com", "t_new")
        Ui.Begin(Sub() form.Button1.PerformClick())
        Assert.Equal("Conta cadastrada, bom jogo!!!", Ui.Answer())
        ' The expiry is compared with a fixed calendar day, not one counted from the day the test
        ' runs.
        Dim row As DataRow = Db.Query("SELECT nome,estado,password,DATE(expira) FROM users WHERE username='t_new'").Rows(0)
        Assert.Equal({"Nova Pessoa", "Acre", "senha1"}, {row(0), row(1), row(2)})
        Assert.Equal(New Date(2014, 12, 30), row(3))
        ' After registering, login is shown again with the new login and password already typed
        ' in.
        Ui.Run(Sub()
                   Assert.True(Forms.login.Visible)
                   Assert.Equal("t_new", Forms.login.TextBox1.Text)
                   Assert.Equal("senha1", Forms.login.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheLiveChecksNameWhatIsMissing()
        Dim form As cadastro = OpenCadastro()
        Dim check = Function(expected As String) Ui.WaitFor(Function() form.Label8.Text = expected)
        Assert.True(check("DIGITE UM NOME COMPLETO"))
        Ui.Run(Sub() form.TextBox1.Text = "Nova Pessoa")
        Assert.True(check("DIGITE UM EMAIL VÁLIDO"))
        Ui.Run(Sub() form.TextBox2.Text = "t_new@example.com")
        Assert.True(check("LOGIN"))
        Ui.Run(Sub() form.TextBox3.Text = "t_new")
        Assert.True(check("SENHA"))
        Ui.Run(Sub() form.TextBox4.Text = "senha1")
        Assert.True(check("AS SENHAS NÃO SÃO IGUAIS"))
        Assert.False(Ui.Run(Function() form.Button1.Enabled))
        Ui.Run(Sub() form.TextBox5.Text = "senha1")
        Assert.True(check(""))
        Assert.True(Ui.Run(Function() form.Button1.Enabled))
    End Sub

    <Fact>
    Public Sub AnInvalidEMailAnEMailInUseAndALoginInUseAreRefused()
        Db.AddUser("t_new_taken", email:="t_new_taken@example.com")
        Dim form As cadastro = OpenCadastro()
        ' language1 is set after cadastro opened, so only what reads language1 at click time turns
        ' English.
        language1 = "enus"
        ' With no "@" this address fails IsValidEmail.
        Fill(form, "t_new.example.com", "t_new")
        Ui.Begin(Sub() form.Button1.PerformClick())
        Assert.StartsWith("The email address you entered was not recognized", Ui.Answer())
        Fill(form, "t_new_taken@example.com", "t_new")
        Ui.Begin(Sub() form.Button1.PerformClick())
        Assert.Equal("E-mail in use, try another.", Ui.Answer())
        Fill(form, "t_new@example.com", "t_new_taken")
        Ui.Begin(Sub() form.Button1.PerformClick())
        Assert.Equal("Login in use, try another.", Ui.Answer())
        ' None of the three refused attempts may have stored a row.
        Assert.Equal(0, Db.Query("SELECT cod FROM users WHERE email='t_new@example.com' OR username='t_new'").Rows.Count)
        ' A login longer than the users table takes: the database's error, and no "registered".
        Fill(form, "t_new@example.com", "t_new" & New String("x"c, 46))
        Ui.Begin(Sub() form.Button1.PerformClick())
        Assert.StartsWith("Direct IP erro : ", Ui.Answer())
        ' On that error the form stays open and login is not shown.
        Assert.True(Ui.Run(Function() form.Visible AndAlso Not Forms.login.Visible))
        ' A database that can't be reached closes the form and says nothing more.
        Fill(form, "t_new@example.com", "t_new")
        servidorbd = "127.0.0.1;port=1"
        Ui.Begin(Sub() form.Button1.PerformClick())
        Assert.Null(Ui.Answer(seconds:=3))
        Assert.True(Ui.Run(Function() form.IsDisposed))
    End Sub

    <Fact>
    Public Sub CadastrosCloseButtonEndsTheProgram()
        Dim form As cadastro = OpenCadastro()
        Ui.Run(Sub()
                   ' Button3 disposes cadastro, and login must then be disposed or at least
                   ' hidden.
                   form.Button3.PerformClick()
                   Assert.True(form.IsDisposed)
                   Assert.True(Forms.login.IsDisposed OrElse Not Forms.login.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub APasswordIsRecoveredByEMailAndAnUnknownEMailIsSaidSo()
        Db.AddUser("t_new_lost", password:="perdida", email:="t_new_lost@example.com")
        Dim form As login = Ui.StartLogin()
        ' Checking CheckBox2 is what takes login to recuperarsenha: login hides and the recovery
        ' form shows.
        Ui.Run(Sub() form.CheckBox2.CheckState = CheckState.Checked)
        Dim recover As recuperarsenha = Ui.Run(Function() Forms.recuperarsenha)
        Ui.Run(Sub()
                   Assert.False(form.Visible)
                   Assert.True(recover.Visible)
                   recover.TextBox1.Text = "t_new_lost@example.com"
                   recover.Button1.PerformClick()
                   ' The word is "Senha" because the ptbr setting reaches language1 when login
                   ' starts, and recuperarsenha falls back to Portuguese for it.
                   Assert.Equal("Login: t_new_lost   Senha: perdida", recover.Label2.Text)
                   recover.TextBox1.Text = "t_new_nobody@example.com"
               End Sub)
        ' This second lookup finds nothing only because Button1_Click clears the table kept from
        ' the first.
        Ui.Begin(Sub() recover.Button1.PerformClick())
        Assert.Equal("Nenhuma conta tem este e-mail.", Ui.Answer())
        Ui.Run(Sub()
                   ' Back hides the recovery form and shows login again.
                   recover.Button2.PerformClick()
                   Assert.True(form.Visible)
                   Assert.False(recover.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEMailNeedsANameAnAtAndADottedDomain()
        ' Each refused address breaks one part of the pattern: no "@", a domain without a dot, a
        ' space in the name, or an empty name.
        Assert.True(RegexUtilities.IsValidEmail("ana.silva@mail.example.com"))
        Assert.False(RegexUtilities.IsValidEmail("ana.example.com"))
        Assert.False(RegexUtilities.IsValidEmail("ana@example"))
        Assert.False(RegexUtilities.IsValidEmail("ana silva@example.com"))
        Assert.False(RegexUtilities.IsValidEmail("@example.com"))
    End Sub
End Class
