Imports System.IO
Imports PCProxyLib

' The start (login_Load), with GetDataController's handshake.
<Collection("forms")>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' Puts back the shared state the tests change: every form is disposed, the version row returns
    ''' to 16 and the database server to the host Db.Connection uses, so each test starts alike.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        Db.Query("UPDATE versao SET versao=16")
        servidorbd = "dbserver.example"
    End Sub

    <Fact>
    Public Sub FirstStartConfiguresTheServiceAndCloses()
        ' Deleting the service state file makes the start see the service as never installed.
        Ui.SetService(Nothing)
        ' Begin rather than Run, because Run would block until the start's MsgBox closed, and only
        ' Answer on this thread can close it.
        Ui.Begin(Sub() Forms.login.Show())
        Assert.Contains("configurado para seu windows64bits", Ui.Answer())
        Assert.True(Ui.WaitFor(Function() Forms.login.Visible = False))
        Assert.Equal(ServiceProcess.ServiceControllerStatus.Running, New ServiceProcess.ServiceController("JalmeVo").Status)
    End Sub

    <Fact>
    Public Sub AMissingSetupProgramIsSaidSoAndTheOthersStillRun()
        Ui.SetService(Nothing)
        ' The Finally moves the program back even when an assertion fails, so later tests still
        ' find it.
        File.Move("JalmeVoLSP.exe", "JalmeVoLSP.exe.away")
        Try
            Ui.Begin(Sub() Forms.login.Show())
            Assert.Equal("Arquivo JalmeVoLSP.exe não encontrado!", Ui.Answer())
            Assert.Contains("configurado para seu windows64bits", Ui.Answer())
        Finally
            File.Move("JalmeVoLSP.exe.away", "JalmeVoLSP.exe")
        End Try
        Assert.Equal(ServiceProcess.ServiceControllerStatus.Running, New ServiceProcess.ServiceController("JalmeVo").Status)
    End Sub

    <Fact>
    Public Sub TheMissingFilesButtonNamesTheFilesThatAreNotBesideTheProgram()
        Dim form As login = Ui.StartLogin()
        ' OnClick is protected on Control, so reflection reaches it; Begin again, since the click
        ' answers with MsgBoxes.
        Ui.Begin(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Button8, {EventArgs.Empty}))
        Assert.Equal("Arquivo JalmeVoLSP64.exe não encontrado!", Ui.Answer())
        Assert.Equal("FIM", Ui.Answer())
    End Sub

    <Fact>
    Public Sub NextStartClearsTheRedirectorTables0And11AndShowsTheLogin()
        ' Each store line is a table number, a tab and a rule; only the row outside tables 0 and
        ' 11 should survive the start.
        File.WriteAllLines(DataController.StorePath, {"0" & vbTab & "rule a", "11" & vbTab & "rule b", "3" & vbTab & "kept"})
        Dim form As login = Ui.StartLogin()
        ' Visible and IsDisposed are read on the forms' thread, which owns the form.
        Assert.True(Ui.Run(Function() form.Visible AndAlso Not form.IsDisposed))
        Assert.Equal({"3" & vbTab & "kept"}, File.ReadAllLines(DataController.StorePath))
    End Sub

    <Fact>
    Public Sub AVersionAbove16AsksForTheUpdateRunsTheUpdaterAndCloses()
        ' One above the 16 that Dispose restores.
        Db.Query("UPDATE versao SET versao=17")
        ' Deleting update.log first means its appearance shows the updater ran in this test.
        File.Delete("update.log")
        ' Status "4" gets the start past the service check, so only the version decides.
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
        ' GetDataController performs the whole handshake, so a table comes back only after it
        ' succeeds.
        Assert.NotNull(GetDataController().GetTable(_Tables.Table0))
        Dim controller As New DataController
        controller.GetSeed()
        ' The answer is computed from 123456, not from the seed this controller returned.
        Assert.Throws(Of UnauthorizedAccessException)(Sub() controller.Initialize(CalculateAnswer(123456)))
    End Sub
End Class
