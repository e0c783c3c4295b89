
' The language buttons, logging in, the saved password and login's close button.
<Collection("forms")>
Public Class LoginTests
    Implements IDisposable

    ''' <summary>
    ''' Two tests save the settings to disk, so lang and check are set again before each test rather
    ''' than trusting what the last one left.
    ''' </summary>
    Public Sub New()
        Global.Jalmevo.My.MySettings.Default.lang = "ptbr"
        Global.Jalmevo.My.MySettings.Default.check = "nao"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub AGoodLoginOpensTheMainWindowWithTheAccountLabels()
        ' login takes the gold flag from the vip column (Item 7 of its SELECT).
        Db.AddUser("t_login_ok", vip:="sim")
        Ui.LogIn(Ui.StartLogin(), "t_login_ok", "segredo")
        ' principal copies Label11 into Label15 only after its Load has returned, through
        ' BeginInvoke. The test therefore waits for Label15 instead of reading it at once.
        Assert.True(Ui.WaitFor(Function() Forms.principal.Visible AndAlso Forms.principal.Label15.Text <> ""))
        Ui.Run(Sub()
                   Assert.Equal("t_login_ok", Forms.principal.Label11.Text)
                   Assert.Equal("Sim", Forms.principal.Label23.Text)
                   Assert.Equal("60 dias", Forms.principal.Label33.Text)
                   Assert.Equal("t_login_ok", Forms.principal.Label15.Text)
                   ' Label32 shows gold unchanged, so it holds the lower-case "sim" of the vip
                   ' column.
                   Assert.Equal("sim", Forms.principal.Label32.Text)
                   Assert.False(Forms.login.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub EachRefusedLoginGivesItsOwnMessage()
        Db.AddUser("t_login_expired", days:=-3)
        Db.AddUser("t_login_unverified", verified:="nao")
        Db.AddUser("t_login_ok")
        Dim form As login = Ui.StartLogin()
        Ui.LogIn(form, "t_login_ok", "errada")
        Assert.Equal("Senha incorreta!", Ui.Answer())
        ' A refused password must not leave the account's real password in Label4.
        Assert.NotEqual("segredo", Ui.Run(Function() form.Label4.Text))
        Ui.LogIn(form, "t_login_nobody", "segredo")
        Assert.Equal("Conta não cadastrada", Ui.Answer())
        ' An empty login and password get the same answer as an unknown account.
        Ui.LogIn(form, "", "")
        Assert.Equal("Conta não cadastrada", Ui.Answer())
        Ui.LogIn(form, "t_login_expired", "segredo")
        Assert.Equal("Sua conta expirou", Ui.Answer())
        Ui.LogIn(form, "t_login_unverified", "segredo")
        Assert.Equal("Seu email nao foi verificado", Ui.Answer())
        ' The unverified account ends login altogether and leaves no online row behind.
        Assert.True(Ui.WaitFor(Function() form.IsDisposed))
        Assert.Equal(0, Db.Query("SELECT cod FROM online WHERE usuario='t_login_unverified'").Rows.Count)
    End Sub

    <Fact>
    Public Sub SavePasswordFillsLoginAndPasswordOnTheNextStart()
        Db.AddUser("t_login_saved")
        Ui.LogIn(Ui.StartLogin(), "t_login_saved", "segredo", save:=True)
        Assert.True(Ui.WaitFor(Function() Forms.principal.Visible))
        Ui.CloseAll()
        ' Save followed by Reload makes the next start read the settings as written, not the
        ' values still held in memory.
        Global.Jalmevo.My.MySettings.Default.Save()
        Global.Jalmevo.My.MySettings.Default.Reload()
        Dim form As login = Ui.StartLogin()
        Ui.Run(Sub()
                   Assert.True(form.CheckBox1.Checked)
                   Assert.Equal("t_login_saved", form.TextBox1.Text)
                   Assert.Equal("segredo", form.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheLanguageButtonsSwitchTheCaptionsAndTheChoiceIsKept()
        Dim form As login = Ui.StartLogin()
        Ui.Run(Sub()
                   ' Button6 gives Spanish, Button1 Portuguese and Button2 English, each switching
                   ' at once, with English as the last choice.
                   form.Button6.PerformClick()
                   Assert.Equal("Crear una cuenta", form.Button5.Text)
                   form.Button1.PerformClick()
                   Assert.Equal("Criar conta", form.Button5.Text)
                   form.Button2.PerformClick()
                   Assert.Equal("Create account", form.Button5.Text)
                   Assert.Equal("enus", language1)
               End Sub)
        Ui.CloseAll()
        Global.Jalmevo.My.MySettings.Default.Save()
        Global.Jalmevo.My.MySettings.Default.Reload()
        ' language1 is emptied so that the "enus" seen after the restart can only come from the
        ' saved lang setting.
        language1 = ""
        form = Ui.StartLogin()
        Ui.Run(Sub()
                   Assert.Equal("Password", form.Label6.Text)
                   Assert.Equal("English-US", form.Label2.Text)
                   Assert.Equal("enus", language1)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCloseButtonClosesEveryWindow()
        Dim form As login = Ui.StartLogin()
        Ui.Run(Sub() Forms.cadastro.Show())
        Ui.Run(Sub() form.Button3.PerformClick())
        Ui.Run(Sub()
                   Assert.True(form.IsDisposed)
                   ' Only forms from this program's assembly are counted, so forms from other
                   ' assemblies are ignored.
                   Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(open) open.Visible AndAlso open.GetType().Assembly Is form.GetType().Assembly))
               End Sub)
    End Sub
End Class
