Imports System.IO
Imports PCProxyLib

' Job 1: the start (login_Load), with GetDataController's handshake.
<Collection("forms")>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        Db.Query("UPDATE versao SET versao=16")
        servidorbd = "dbserver.example"
    End Sub

    <Fact>
    Public Sub FirstStartConfiguresTheServiceAndCloses()
        Ui.SetService(Nothing)
        Ui.Begin(Sub() Forms.login.Show())
        Assert.Contains("configurado para seu windows64bits", Ui.Answer())
        Ui.Answer()
        Assert.True(Ui.WaitFor(Function() Forms.login.Visible = False))
        Assert.Equal(ServiceProcess.ServiceControllerStatus.Running, New ServiceProcess.ServiceController("JalmeVo").Status)
    End Sub

    <Fact>
    Public Sub NextStartClearsTheRedirectorTables0And11AndShowsTheLogin()
        File.WriteAllLines(DataController.StorePath, {"0" & vbTab & "rule a", "11" & vbTab & "rule b", "3" & vbTab & "kept"})
        Dim form As login = Ui.StartLogin()
        Assert.True(Ui.Run(Function() form.Visible AndAlso Not form.IsDisposed))
        Assert.Equal({"3" & vbTab & "kept"}, File.ReadAllLines(DataController.StorePath))
    End Sub

    <Fact>
    Public Sub AVersionAbove16AsksForTheUpdateRunsTheUpdaterAndCloses()
        Db.Query("UPDATE versao SET versao=17")
        File.Delete("update.log")
        Ui.SetService("4")
        Ui.Begin(Sub() Forms.login.Show())
        Assert.Equal("ATUALIZE SUA VERSAO DO LAUNCHER DIRECT IP!", Ui.Answer())
        Assert.True(Ui.WaitFor(Function() File.Exists("update.log")))
        Assert.True(Ui.Run(Function() Forms.login.IsDisposed OrElse Not Forms.login.Visible))
    End Sub

    <Fact>
    Public Sub AnUnreachableDatabaseIsLookedUpAtTheWebHost()
        servidorbd = "127.0.0.1;port=1"
        Ui.StartLogin()
        Assert.Equal("127.0.0.1", servidorbd)
    End Sub

    <Fact>
    Public Sub TheHandshakeAnswersTheSeedAndAWrongAnswerIsRefused()
        Assert.NotNull(GetDataController().GetTable(_Tables.Table0))
        Dim controller As New DataController
        controller.GetSeed()
        Assert.Throws(Of UnauthorizedAccessException)(Sub() controller.Initialize(CalculateAnswer(123456)))
    End Sub
End Class
