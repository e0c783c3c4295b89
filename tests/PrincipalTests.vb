Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

' The main window, as login opens it.
<Collection("forms")>
Public Class PrincipalTests
    Implements IDisposable

    ' The test host that jalmevo.sh sets up in a network namespace: it doesn't answer pings.
    Public Const OfflineServer As String = "198.18.1.2"

    ' A window that closed itself through Finalize keeps its timers: they are stopped at the end.
    Private opened As principal

    ''' <summary>
    ''' The server list is rebuilt for each test: Local with 5 players and a ping offset of -100,
    ''' Ouro as the gold server with 2, and Fora with 3 at the host that doesn't answer pings. The
    ''' players add up to 5 + 2 + 3 = 10.
    ''' </summary>
    Public Sub New()
        Global.Jalmevo.My.MySettings.Default.lang = "ptbr"
        Db.Query("DELETE FROM servidores")
        ' Rows with an empty usuario are cleared so the heartbeat test can show that none appear.
        Db.Query("DELETE FROM online WHERE usuario=''")
        Db.Query("INSERT INTO servidores (nome,online,ip,dns,gold,ping) VALUES ('Local',5,'127.0.0.1','Local session','nao',-100),('Ouro',2,'127.0.0.1','Gold session','sim',0),('Fora',3,@p0,'Off session','nao',0)", OfflineServer)
        ' The flag starts at 0 so the connect test sees Conectar raise it to 1.
        Registry.CurrentUser.CreateSubKey("Software\Bert's Software\widecap").SetValue("EnableWideCap", 0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If opened IsNot Nothing Then
            Ui.Run(Sub()
                       ' Every timer the form has, Timer5widecap included, is stopped before the
                       ' windows are closed.
                       For Each timer As Timer In {opened.Timer1, opened.Timer2, opened.Timer3, opened.Timer4, opened.Timer5widecap}
                           timer.Stop()
                       Next
                   End Sub)
        End If
        Ui.CloseAll()
        ' Two tests move servidorbd to an unreachable port, so it is put back for the next test.
        servidorbd = "dbserver.example"
        ' Processes that Conectar started are killed, so the next test's Arguments, which wants
        ' exactly one of each, doesn't meet a leftover.
        For Each name As String In {"cl", "DirectCap"}
            For Each running As Process In Process.GetProcessesByName(name)
                running.Kill()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Waiting until Label15 equals the username makes sure principal's delayed fill ran for this
    ''' login and not an earlier one. The form is kept in opened so Dispose can stop its timers.
    ''' </summary>
    Private Function LogIn(ByVal username As String, Optional ByVal vip As String = "nao") As principal
        Db.AddUser(username, vip:=vip)
        Ui.LogIn(Ui.StartLogin(), username, "segredo")
        Assert.True(Ui.WaitFor(Function() Forms.principal.Visible AndAlso Forms.principal.Label15.Text = username))
        opened = Ui.Run(Function() Forms.principal)
        Return opened
    End Function

    ''' <summary>
    ''' A grid cell has no PerformClick, so the current cell is set and the protected OnCellClick is
    ''' called by reflection, which raises CellClick as a mouse click would. First throws when no
    ''' row carries the name.
    ''' </summary>
    Private Sub SelectServer(ByVal form As principal, ByVal name As String)
        Ui.Run(Sub()
                   Dim row As DataGridViewRow = form.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = name)
                   form.DataGridView1.CurrentCell = row.Cells(0)
                   GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.DataGridView1, {New DataGridViewCellEventArgs(0, row.Index)})
               End Sub)
    End Sub

    ''' <summary>
    ''' /proc/&lt;pid&gt;/cmdline holds the arguments separated and ended by NUL characters.
    ''' Trimming the last NUL avoids an empty last item, and Skip(1) drops the program itself. For
    ''' cl started with -load "Local session", it gives "-load" and "Local session", with the space
    ''' kept inside one argument. Single fails unless exactly one such process runs.
    ''' </summary>
    Private Function Arguments(ByVal name As String) As String()
        Dim running As Process = Process.GetProcessesByName(name).Single()
        Return File.ReadAllText("/proc/" & running.Id & "/cmdline").TrimEnd(ChrW(0)).Split(ChrW(0)).Skip(1).ToArray()
    End Function

    <Fact>
    Public Sub TheMainWindowListsTheServersTheAddressAndTheUsersOnlineRow()
        Dim form As principal = LogIn("t_main_list")
        Dim online As DataRow = Db.Query("SELECT cod,ip FROM online WHERE usuario='t_main_list'").Rows.Cast(Of DataRow).Single()
        Ui.Run(Sub()
                   Assert.Equal("10 Jogadores online - Atualizar lista", form.Button1.Text)
                   ' The grid lists the servers by name (Fora, Local, Ouro), not in the order they
                   ' were inserted.
                   Assert.Equal({"Fora", "Local", "Ouro"}, form.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                   Assert.Equal("127.0.0.1", form.Label18.Text)
                   Assert.Equal(online(0).ToString, form.Label19.Text)
               End Sub)
        ' The online row for this login stores the same address shown in Label18.
        Assert.Equal("127.0.0.1", online(1))
        Db.Query("INSERT INTO servidores (nome,online,ip,dns,gold,ping) VALUES ('Novo',4,'127.0.0.1','New session','nao',0)")
        Ui.Run(Sub()
                   form.Button1.PerformClick()
                   ' Adding Novo with 4 players and refreshing turns the count of 10 into 14.
                   Assert.Equal("14 Jogadores online - Atualizar lista", form.Button1.Text)
                   Assert.Equal(4, form.DataGridView1.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAServerShowsItsPingLessItsOffsetAndAnUnreachableOneTurnsConnectOff()
        Dim form As principal = LogIn("t_main_ping")
        SelectServer(form, "Local")
        Ui.Run(Sub()
                   Assert.Equal("Local", form.servidorselecionado.Text)
                   Assert.Equal("5", form.jogadoresonline.Text)
                   ' The shown ping is the measured one minus the server's offset. A 3 ms reply
                   ' with offset -100 shows 103, so a local reply under 50 ms lands between 100
                   ' and 150.
                   Assert.InRange(CInt(form.ping.Text.Replace(" ms ", "")), 100, 150)
                   Assert.True(form.Conectar.Enabled)
               End Sub)
        ' Conectar's caption changes later, so the test waits for it.
        Assert.True(Ui.WaitFor(Function() form.Conectar.Text = "CONECTAR EM LOCAL"))
        SelectServer(form, "Fora")
        Ui.Run(Sub()
                   ' Fora's host doesn't answer pings, which empties the ping text and disables
                   ' Conectar.
                   Assert.Equal("", form.ping.Text)
                   Assert.False(form.Conectar.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ConnectStartsTheTunnelWithTheQuotedSessionAndSetsTheProxifierFlag()
        Dim form As principal = LogIn("t_main_connect")
        SelectServer(form, "Local")
        Ui.Run(Sub() form.Conectar.PerformClick())
        ' "Local session" comes through as one argument, which needs the session quoted on cl's
        ' command line.
        Assert.Equal({"-load", "Local session", "-pw", "<CL_PASSWORD>"}, Arguments("cl"))
        ' Connecting sets the proxifier flag that the constructor cleared.
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey("Software\Bert's Software\widecap").GetValue("EnableWideCap"))
        Ui.Run(Sub()
                   Assert.True(form.desconectar.Visible)
                   Assert.False(form.Conectar.Visible)
                   Assert.Equal("Local", form.Label24.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DisconnectEndsTheTunnelAndTheProxifierAndResetsTheButtons()
        Dim form As principal = LogIn("t_main_disconnect", vip:="sim")
        SelectServer(form, "Ouro")
        Ui.Run(Sub() form.Conectar.PerformClick())
        ' Both cl and DirectCap must be running before disconnecting, so the test can show that
        ' disconnect ends each of them.
        Assert.True(Ui.WaitFor(Function() Process.GetProcessesByName("DirectCap").Length = 1 AndAlso Process.GetProcessesByName("cl").Length = 1))
        Ui.Run(Sub() form.desconectar.PerformClick())
        Assert.Empty(Process.GetProcessesByName("cl"))
        Assert.Empty(Process.GetProcessesByName("DirectCap"))
        Ui.Run(Sub()
                   Assert.Equal("nenhum servidor", form.Label24.Text)
                   Assert.True(form.Conectar.Visible)
                   Assert.False(form.desconectar.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AGoldServerIsRefusedToAUserWhoIsNotGold()
        Dim form As principal = LogIn("t_main_plain")
        SelectServer(form, "Ouro")
        Ui.Begin(Sub() form.Conectar.PerformClick())
        ' The refusal comes before cl is started, so no cl process may exist afterwards.
        Assert.Equal("SERVIDOR EXCLUSIVO PARA USUARIO GOLD! ESCOLHA OUTRO", Ui.Answer())
        Assert.Empty(Process.GetProcessesByName("cl"))
    End Sub

    <Fact>
    Public Sub AGoldUserOnAGoldServerStartsTheProxifierAndTheStatusSaysSo()
        Dim form As principal = LogIn("t_main_gold", vip:="sim")
        ' Label13 reports DirectCap's state: closed before connecting, and open once DirectCap
        ' runs with the single argument "0".
        Assert.True(Ui.WaitFor(Function() form.Label13.Text = "DirectCAP FECHADO"))
        SelectServer(form, "Ouro")
        Ui.Run(Sub() form.Conectar.PerformClick())
        Assert.Equal({"-load", "Gold session", "-pw", "<CL_PASSWORD>"}, Arguments("cl"))
        Assert.Equal({"0"}, Arguments("DirectCap"))
        Assert.True(Ui.WaitFor(Function() form.Label13.Text = "DirectCAP ABERTO"))
    End Sub

    <Fact>
    Public Sub TheHeartbeatKeepsTheOnlineRowFresh()
        Dim form As principal = LogIn("t_main_beat")
        ' The row is aged and its servidor spoilt so that only a heartbeat can bring ultatividade
        ' back past the cut-off the query checks and servidor back to what Label24 shows.
        Db.Query("UPDATE online SET ultatividade='2000-01-01', servidor='x' WHERE usuario='t_main_beat'")
        Dim shown As String = Ui.Run(Function() form.Label24.Text)
        ' Timer2 is sped up to 100 ms so that a heartbeat comes within the wait.
        Ui.Run(Sub() form.Timer2.Interval = 100)
        Assert.True(Ui.WaitFor(Function() Db.Query("SELECT cod FROM online WHERE usuario='t_main_beat' AND ultatividade > '2001-01-01' AND servidor=@p0", shown).Rows.Count = 1))
        ' The heartbeat must not add a row with an empty usuario.
        Assert.Equal(0, Db.Query("SELECT cod FROM online WHERE usuario=''").Rows.Count)
    End Sub

    <Fact>
    Public Sub AfterFourFailedHeartbeatsTheUserIsDisconnected()
        Dim form As principal = LogIn("t_main_lost")
        Ui.Run(Sub()
                   ' Port 1 makes every heartbeat fail to connect. After the fourth failure Label1
                   ' reads "4", the disconnect message appears and the window closes.
                   servidorbd = "127.0.0.1;port=1"
                   form.Timer2.Interval = 100
               End Sub)
        Assert.StartsWith("Você foi desconectado do Direct IP.", Ui.Answer())
        Assert.Equal("4", Ui.Run(Function() form.Label1.Text))
        Assert.True(Ui.WaitFor(Function() form.IsDisposed))
    End Sub

    <Fact>
    Public Sub ALoginElsewhereClosesThisWindow()
        Dim form As principal = LogIn("t_main_twice")
        ' Moving cod by 100000 makes this row differ from the cod principal took at login, just as
        ' another login would. Timer3, once sped up, notices the change.
        Db.Query("UPDATE online SET cod=cod+100000 WHERE usuario='t_main_twice'")
        Ui.Run(Sub() form.Timer3.Interval = 100)
        Assert.Equal("você se conectou em outro local", Ui.Answer())
        Assert.True(Ui.WaitFor(Function() form.IsDisposed))
    End Sub

    <Fact>
    Public Sub TheButtonsWithoutAHostAnswerAndClosingEndsTheTunnel()
        Dim form As principal = LogIn("t_main_buttons")
        ' Button3 and Button8 only answer with a message and need no host.
        Ui.Begin(Sub() form.Button3.PerformClick())
        Assert.Equal("Em breve...", Ui.Answer())
        Ui.Begin(Sub() form.Button8.PerformClick())
        Assert.Equal("ADICIONE NOSSO SUPORTE VIA MSN : (suporte@servidor.example)", Ui.Answer())
        SelectServer(form, "Local")
        Ui.Run(Sub() form.Conectar.PerformClick())
        ' Button6 closes principal while connected, and the test expects it to dispose or hide
        ' login and to end cl.
        Ui.Run(Sub() form.Button6.PerformClick())
        Ui.Run(Sub()
                   Assert.True(form.IsDisposed)
                   Assert.True(Forms.login.IsDisposed OrElse Not Forms.login.Visible)
               End Sub)
        Assert.Empty(Process.GetProcessesByName("cl"))
    End Sub
End Class
