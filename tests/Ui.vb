Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient

' Runs the forms on one thread with a message loop, as the program does: VB's default form
' instances belong to the thread that first uses them, and a MsgBox waits in that loop until
' Answer closes it.
Module Ui
    Private host As Control

    Private Sub Start()
        If host IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                     host = New Control()
                                     host.CreateControl()
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
    End Sub

    ' The program's default form instances: use them on the forms' thread.
    ReadOnly Property Forms As Global.Jalmevo.My.MyProject.MyForms
        Get
            Return Global.Jalmevo.My.MyProject.Forms
        End Get
    End Property

    ' Runs on the forms' thread and waits for the end.
    Function Run(Of T)(ByVal work As Func(Of T)) As T
        Start()
        Return CType(host.Invoke(work), T)
    End Function

    Sub Run(ByVal work As Action)
        Start()
        host.Invoke(work)
    End Sub

    ' Starts on the forms' thread without waiting: for work that shows a MsgBox.
    Sub Begin(ByVal work As Action)
        Start()
        host.BeginInvoke(work)
    End Sub

    ' Answers the next message box with the given button and returns its text, or Nothing when
    ' none shows in time.
    Function Answer(Optional ByVal result As DialogResult = DialogResult.OK, Optional ByVal seconds As Integer = 20) As String
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Dim text As String = Run(Function()
                                         For Each box As Form In Application.OpenForms
                                             If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible AndAlso box.DialogResult = DialogResult.None Then
                                                 box.DialogResult = result
                                                 Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                             End If
                                         Next
                                         Return Nothing
                                     End Function)
            If text IsNot Nothing OrElse DateTime.Now > deadline Then Return text
            Thread.Sleep(100)
        Loop
    End Function

    ' Waits, pumping nothing itself, until the condition holds on the forms' thread.
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until Run(condition)
            If DateTime.Now > deadline Then Return False
            Thread.Sleep(100)
        Loop
        Return True
    End Function

    ' The redirector service as a start finds it: Nothing for never installed, else its status.
    Sub SetService(ByVal status As String)
        Dim state As String = System.ServiceProcess.ServiceController.StatePath("JalmeVo")
        If status Is Nothing Then
            File.Delete(state)
        Else
            Directory.CreateDirectory(Path.GetDirectoryName(state))
            File.WriteAllText(state, status)
        End If
    End Sub

    ' Starts the program as My.Application does, past the service check, and waits for the login.
    Function StartLogin() As login
        SetService("4")
        Run(Sub() Forms.login.Show())
        Return Run(Function() Forms.login)
    End Function

    ' Fills login and password as a user types them and clicks Logar, without waiting: a refused
    ' login answers with a MsgBox.
    Sub LogIn(ByVal form As login, ByVal username As String, ByVal password As String, Optional ByVal save As Boolean = False)
        Run(Sub()
                form.TextBox1.Text = username
                form.TextBox2.Text = password
                form.CheckBox1.Checked = save
            End Sub)
        Begin(Sub() form.Button4.PerformClick())
    End Sub

    ' Ends every form the program left, hidden or not, so that each test starts from none.
    Sub CloseAll()
        Run(Sub()
                For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    open.Dispose()
                Next
                Forms.login = Nothing
                Forms.cadastro = Nothing
                Forms.recuperarsenha = Nothing
                Forms.principal = Nothing
                Forms.localiza = Nothing
            End Sub)
    End Sub
End Module

' The database as the program's own accounts reach it.
Module Db
    Public Const Connection As String = "server=dbserver.example;user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"

    Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Dim table As New DataTable
        Using conn As New MySqlConnection(Connection), command As New MySqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            conn.Open()
            table.Load(command.ExecuteReader())
        End Using
        Return table
    End Function

    ' A user that can log in: expires in 30 days unless told, e-mail verified.
    Sub AddUser(ByVal username As String, Optional ByVal password As String = "segredo", Optional ByVal days As Integer = 30, Optional ByVal vip As String = "nao", Optional ByVal verified As String = "sim", Optional ByVal email As String = Nothing)
        Query("DELETE FROM users WHERE username=@p0 OR email=@p1", username, If(email, username & "@example.com"))
        Query("DELETE FROM online WHERE usuario=@p0", username)
        Query("INSERT INTO users (nome,estado,email,username,password,datacadastro,expira,vip,servidorpadrao,emailverificado) VALUES ('Teste','Acre',@p0,@p1,@p2,now(),DATE_ADD(now(), INTERVAL @p3 DAY),@p4,'Padrao',@p5)",
              If(email, username & "@example.com"), username, password, days, vip, verified)
    End Sub
End Module
