Imports System.Threading
Imports System.IO
Imports Microsoft.Win32
Imports System.Net
Imports System.Timers
Imports MySql.Data.MySqlClient
Imports System.ServiceProcess
Public Class login
    ''' <summary>
    ''' Class-level connections. Load and Button4_Click each declare a local conn that hides this
    ''' field, so the queries below never open these two objects.
    ''' </summary>
    Dim conn As MySqlConnection = New MySqlConnection()
    Dim conn1 As MySqlConnection = New MySqlConnection()
    ''' <summary>
    ''' One command and one adapter are shared by every query in the form. Each query resets
    ''' Connection, CommandText and SelectCommand, and the parameterized ones call Parameters.Clear
    ''' first. Any new query must do the same, or parameters from the previous query stay attached.
    ''' </summary>
    Dim myCommand As New MySqlCommand
    Dim myAdapter As New MySqlDataAdapter
    ''' <summary>
    ''' Fill appends rows instead of replacing them, so each table is cleared before reuse. myData
    ''' holds the login row, myData3 the online-session rows, and myData7 the version row and,
    ''' later, the result of the lastlogin update.
    ''' </summary>
    Dim myData As New DataTable
    Dim myData3 As New DataTable
    Dim myData5 As New DataTable
    Dim myData7 As New DataTable
    Dim SQL As String
    ''' <summary>
    ''' Hit-test message and result codes that WndProc compares against.
    ''' </summary>
    Dim WM_NCHITTEST As Integer = &H84
    Dim HTCLIENT As Integer = &H1
    Dim HTCAPTION As Integer = &H2
    Const SW_HIDE = 0
    Const SW_SHOW = 5
    Const SW_NORMAL = 1
    Const SW_MINIMIZE = 6
    Const SW_MAXIMIZE = 3
    Const WM_CLOSE = &H10
    Dim CL As New Collection   ' coleção de visualização
    Dim AppHwnd As Long       ' arrmazena o Handle da Janela
    Declare Sub SetWindowPos Lib "user32" (ByVal hwnd As Long,
                                    ByVal hWndInsertAfter As Integer,
                                    ByVal X As Integer, ByVal Y As Integer,
                                    ByVal cx As Integer, ByVal cy As Integer,
                                    ByVal wFlags As Integer)

    Declare Function ShowWindow& Lib "user32" (ByVal hwnd As Long,
                               ByVal nCmdShow As Long)
    Declare Function SetForegroundWindow& Lib "user32" (ByVal hwnd As Long)
    Declare Function FindWindow& Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String)
    ''' <summary>
    ''' This declaration overloads the earlier ShowWindow by parameter types. A call that passes an
    ''' IntPtr handle and an Integer command binds to this one.
    ''' </summary>
    Declare Function ShowWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean

    ''' <summary>
    ''' The base procedure runs first so that m.Result holds the real hit-test answer. A client-area
    ''' hit is then reported as a caption hit, which lets the user drag the form from any point of
    ''' its client area. Any exception raised here is swallowed.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Try
            MyBase.WndProc(m)
            Select Case m.Msg
                Case WM_NCHITTEST
                    If m.Result = HTCLIENT Then m.Result = HTCAPTION
            End Select
        Catch
        End Try
    End Sub


    Private Sub login_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub login_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Each language block sets the control texts and the global language1. If the saved setting
    ''' matches none of the three codes, the designer texts stay and language1 keeps its previous
    ''' value, which Button4_Click treats as Portuguese when it is empty.
    ''' </summary>
    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.lang = "enus" Then
            Label5.Text = "Login"
            Label6.Text = "Password"
            CheckBox1.Text = "Save password"
            CheckBox2.Text = "Recover password"
            Button4.Text = "Login"
            Button5.Text = "Create account"
            Label2.Text = "English-US"
            language1 = "enus"
        End If
        If My.Settings.lang = "ptbr" Then
            Label5.Text = "Login"
            Label6.Text = "Senha"
            CheckBox1.Text = "Salvar senha"
            CheckBox2.Text = "Recuperar senha"
            Button4.Text = "Logar"
            Button5.Text = "Criar conta"
            Label2.Text = "Portugues-BR"
            language1 = "ptbr"
        End If
        If My.Settings.lang = "eses" Then
            Label5.Text = "Login"
            Label6.Text = "Contraseña"
            CheckBox1.Text = "Guardar contraseña"
            CheckBox2.Text = "Recuperar la contraseña"
            Button4.Text = "Iniciar la sesión"
            Button5.Text = "Crear una cuenta"
            Label2.Text = "Español-ES"
            language1 = "eses"
        End If

        'INICIA O SERVIÇO

        Dim ctl As ServiceController
        ' Reading Status throws when no service by this name is installed. That case is stored as
        ' "erro", a value that never equals the string form of any ServiceControllerStatus.
        ctl = New ServiceController("JalmeVo")
        Dim servicestart As String
        Try
            servicestart = CStr(ctl.Status)
        Catch
            servicestart = "erro"

        End Try

        Me.Hide()


        ' Both sides of the comparison go through CStr, so the service's status is compared with
        ' Running in the same string form. Any status other than Running, including "erro", enters
        ' this branch.
        If servicestart <> CStr(ServiceControllerStatus.Running) Then
            'O SERVIÇO NÃO ESTA CONFIGURADO

            If getWindowsRunningMode() = 32 Then
                TextBox1.Text = ""
                TextBox2.Text = ""
                Shell("JalmeVoLSP.exe -b -d JalmeVo.dll", AppWinStyle.MinimizedFocus)
                Shell("JalmeVo /Auto /Service", AppWinStyle.MinimizedFocus)
                Shell("sc start JalmeVo", AppWinStyle.MinimizedFocus)
                ' Here the direct start is tried only when the status was Stopped, so an
                ' uninstalled service ("erro") skips it. A start failure or a 4000 ms wait that
                ' ends before Running raises an exception, and the form is closed.
                If servicestart = CStr(ServiceControllerStatus.Stopped) Then
                    Dim timeout As TimeSpan
                    Try
                        timeout = TimeSpan.FromMilliseconds(4000)

                        ctl.Start()
                        ctl.WaitForStatus(ServiceControllerStatus.Running, timeout)

                    Catch ex As Exception
                        Close()
                    End Try
                End If
                Me.Hide()

                ' This branch always ends startup by asking for a restart and closing, even when
                ' the service reached Running during the wait above.
                MsgBox("O Direct IP foi configurado para seu windows" & getWindowsRunningMode() & "bits. Reinicie o Direct IP", vbInformation)
                Close()
                Exit Sub
            End If
            ' Each helper file's existence is checked under Application.StartupPath before it is
            ' launched. A missing file only shows a message, and the remaining steps still run.
            If getWindowsRunningMode() = 64 Then
                '                FUNÇÃO PARA EXECUTAR OS ARQUIVOS AUTOMATICAMENTE
                TextBox1.Text = ""
                TextBox2.Text = ""
                If Not File.Exists(Path.Combine(Application.StartupPath, "JalmeVoLSP.exe")) Then
                    MsgBox("Arquivo JalmeVoLSP.exe não encontrado!")
                Else
                    Shell("JalmeVoLSP.exe -b -d JalmeVo.dll", AppWinStyle.MinimizedFocus)
                End If
                If Not File.Exists(Path.Combine(Application.StartupPath, "JalmeVoLSP.64exe.exe")) Then
                    MsgBox("Arquivo JalmeVoLSP.64exe.exe não encontrado!")
                Else
                    Shell("JalmeVoLSP.64exe.exe -b -d JalmeVo64.dll", AppWinStyle.MinimizedFocus)


                End If
                If Not File.Exists(Path.Combine(Application.StartupPath, "JalmeVo.exe")) Then
                    MsgBox("Arquivo JalmeVo.exe não encontrado!")
                Else
                    Shell("JalmeVo.exe /Auto /Service", AppWinStyle.MinimizedFocus)
                End If
                Shell("sc start JalmeVo", AppWinStyle.MinimizedFocus)
                ' Unlike the 32-bit branch, any non-running status, "erro" included, triggers the
                ' direct Start with the same 4000 ms wait.
                If servicestart <> CStr(ServiceControllerStatus.Running) Then
                    Dim timeout As TimeSpan
                    Try
                        timeout = TimeSpan.FromMilliseconds(4000)

                        ctl.Start()
                        ctl.WaitForStatus(ServiceControllerStatus.Running, timeout)

                    Catch ex As Exception
                        Close()
                    End Try
                End If
                Me.Hide()
                MsgBox("O Direct IP foi configurado para seu windows" & getWindowsRunningMode() & "bits. Reinicie o Direct IP", vbInformation)
                Close()
                Exit Sub


            End If

        End If
        ' Both the 32-bit and 64-bit branches exit the method. A non-running status therefore
        ' reaches this message only when getWindowsRunningMode returned a value other than 32 or
        ' 64.
        If servicestart <> CStr(ServiceControllerStatus.Running) Then
            MsgBox("O JalmeVo não pode iniciar o serviço! entre em contato com o suporte - Erro 004")
            Close()
        Else
            ' Tables 0 and 11 of the data controller are emptied. Each one is committed after
            ' Clear, and the controller is saved once after both.
            Dim dc As PCProxyLib.DataController = GetDataController()
            Dim dt As PCProxyLib.DataTable = dc.GetTable(CType(0, PCProxyLib._Tables))
            dt.Clear()
            dt.Commit()
            dt = dc.GetTable(CType(11, PCProxyLib._Tables))
            dt.Clear()
            dt.Commit()
            dc.Save()
            myData7.Clear()
            ' Setting TransparencyKey to the back color makes every gray area of the form
            ' see-through, so only the controls drawn on it stay visible.
            Me.BackColor = Color.Gray
            Me.TransparencyKey = Me.BackColor
            ' Saved credentials are restored only when the check setting is exactly "sim".
            ' Button4_Click writes that value when Save password is ticked.
            If My.Settings.check = "sim" Then
                CheckBox1.Checked = True
                TextBox1.Text = My.Settings.username
                TextBox2.Text = My.Settings.password
            Else
                CheckBox1.Checked = False
                TextBox1.Text = ""
                TextBox2.Text = ""
            End If
            Dim conn As MySqlConnection = New MySqlConnection()
            ' The server address comes from the global servidorbd. If the connection fails, the
            ' catch below replaces that address for the next attempt.
            conn.ConnectionString = "server=" & servidorbd & ";user id=dbuser;password=YOUR_DB_PASSWORD;database=Jalmevo"
            SQL = "SELECT versao,versaoreg from versao"
            Try
                conn.Open() ' conecta com o banco de dados
                Try
                    Dim versaobancodedados As Integer
                    Dim versaoantigaexe As String
                    myCommand.Connection = conn ' executa o comando SQL em uma conexão open
                    myCommand.CommandText = SQL
                    myAdapter.SelectCommand = myCommand
                    myAdapter.Fill(myData7)
                    ' Rows(0) requires the version table to return at least one row. The first
                    ' column is converted to Integer: 16 or less lets the login proceed, while 17,
                    ' for example, shows the update warning, launches the updater and closes the
                    ' form.
                    versaobancodedados = myData7.Rows(0).Item(0)
                    If versaobancodedados <= 16 Then
                        versaoantigaexe = myData7.Rows(0).Item(1).ToString
                    Else
                        MsgBox("ATUALIZE SUA VERSAO DO LAUNCHER DIRECT IP!", MsgBoxStyle.Critical, "Direct IP")
                        Shell("JalmevoUpdate.exe")
                        Me.Close()
                    End If
                    myData7.Clear()
                    ' Timer2 is enabled only after a successful version read. Its tick enables
                    ' Timer3.
                    Timer2.Enabled = True
                Catch myerror As MySqlException
                End Try
                conn.Close() ' desconecta com o banco de dados
            Catch sqlException As MySqlException
                Dim srReadFile As StreamReader
                Dim contents As String
                Try
                    Dim xClient As New System.Net.WebClient
                    Dim srGetServer As Stream = xClient.OpenRead("http://www.servicehost.example/funcao/bd.php")
                    srReadFile = New StreamReader(srGetServer)
                    contents = srReadFile.ReadToEnd() 'Ler o texto
                    srReadFile.Close()
                    xClient.Dispose()
                    servidorbd = contents
                Catch ex As Exception
                    Me.Close()
                    conn.Dispose()
                End Try
            Finally
                conn.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The button is disabled and shows a progress text in the current language until the end of
    ''' the method, where it is re-enabled.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If language1 = "" Then
            language1 = "ptbr"
        End If
        Button4.Enabled = False
        If language1 = "ptbr" Then
            Button4.Text = "logando..."
        End If
        If language1 = "enus" Then
            Button4.Text = "connecting..."
        End If
        If language1 = "eses" Then
            Button4.Text = "conexión..."
        End If
        myData.Clear()
        ' Credentials are stored in the settings only while Save password is ticked. Unticking it
        ' blanks the stored username and password and sets check to "nao".
        If CheckBox1.Checked = True Then
            My.Settings.check = "sim"
            CheckBox1.Checked = True
            My.Settings.username = TextBox1.Text
            My.Settings.password = TextBox2.Text
        Else
            My.Settings.check = "nao"
            My.Settings.username = ""
            My.Settings.password = ""

        End If
        Dim conn As MySqlConnection = New MySqlConnection()
        conn.ConnectionString = "server=" & servidorbd & ";user id=dbuser;password=YOUR_DB_PASSWORD;database=Jalmevo"

        ' Result columns by index: 0 username, 1 password-match flag, 2 expiry date, 3 days until
        ' expiry, 4 gold, 5 default server, 6 email verified, 7 vip, 8 cod. BINARY makes the
        ' password comparison byte-exact, so it is case-sensitive and yields 1 only on an exact
        ' match.
        SQL = "SELECT username,BINARY password=@password AS senhacorreta,DATE(expira),DATEDIFF(expira,now()) as diff,gold,servidorpadrao, emailverificado,vip,cod FROM users where username=@username"

        Try
            conn.Open() ' conecta com o banco de dados
            Try
                myCommand.Connection = conn ' executa o comando SQL em uma conexão open
                myCommand.CommandText = SQL
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@username", TextBox1.Text)
                myCommand.Parameters.AddWithValue("@password", TextBox2.Text)
                myAdapter.SelectCommand = myCommand
                myAdapter.Fill(myData)
                ' The raw result is bound to the grid, which shows the same rows read below.
                DataGridView1.DataSource = myData
            Catch myerror As MySqlException
            End Try
            conn.Close() ' desconecta com o banco de dados
        Catch sqlException As MySqlException
            MsgBox("Não foi posssivel conectar ao Direct IP - Tente novamente mais tarde ou entre em contato com o suporte. (suporte@servicehost.example)", MsgBoxStyle.Critical)
            Me.Close()
        Finally
            conn.Dispose()
        End Try

        ' No row means the username does not exist. The English message appears only when Label2
        ' reads English-US, so the Spanish setting gets the Portuguese text.
        If myData.Rows.Count() = 0 Then
            If Label2.Text = "English-US" Then
                MsgBox("Account not registered")
            Else
                MsgBox("Conta não cadastrada", MsgBoxStyle.Exclamation)
            End If

        Else
            Dim expira As String
            ' Label3 and Label4 carry the username and the match flag. The flag in Label4 decides
            ' the password check further down.
            Label3.Text = myData.Rows(0).Item(0).ToString
            Label4.Text = myData.Rows(0).Item(1).ToString
            coduser = myData.Rows(0).Item(8).ToString
            ' If reading the default-server column throws, the name falls back to "Padrao".
            Try
                nomeservidor = myData.Rows(0).Item(5).ToString
            Catch
                nomeservidor = "Padrao"
            End Try

            ' Only the exact value "nao" blocks an unverified account. Any other value, empty
            ' included, passes.
            If myData.Rows(0).Item(6).ToString = "nao" Then

                MsgBox("Seu email nao foi verificado")
                Me.Close()
                Exit Sub
            End If
            ' Label4 holds "1" only when the BINARY comparison matched; any other value leads to
            ' the wrong-password message.
            If Label4.Text = "1" Then
                ' The days-until-expiry string is compared with 0 through late-bound numeric
                ' conversion. For example, "-3" counts as expired, while "0" and "12" proceed.
                If myData.Rows(0).Item(3).ToString < 0 Then
                    If Label2.Text = "English-US" Then
                        MsgBox("Your account has expired")
                    Else
                        MsgBox("Sua conta expirou", MsgBoxStyle.Information)
                    End If
                Else
                    myData3.Clear()
                    conn = New MySqlConnection()
                    conn.ConnectionString = "server=" & servidorbd & ";user id=dbuser;password=YOUR_DB_PASSWORD;database=Jalmevo"
                    ' Looks up existing rows for this user in the online table. Whether any are
                    ' found chooses between the two display branches below.
                    SQL = "SELECT usuario,ip,cod FROM online where coduser=@coduser"
                    Try
                        conn.Open()
                        Try
                            myCommand.Connection = conn
                            myCommand.CommandText = SQL
                            myCommand.Parameters.Clear()
                            myCommand.Parameters.AddWithValue("@coduser", coduser)
                            myAdapter.SelectCommand = myCommand
                            myAdapter.Fill(myData3)
                        Catch sqlerror As MySqlException
                            MsgBox("Direct IP erro : " & sqlerror.Message)
                        End Try
                        conn.Close()

                    Catch myerror As MySqlException
                        MessageBox.Show("Direct IP erro : " & myerror.Message)
                        MessageBox.Show("Direct IP erro : " & myerror.Message)

                    Finally
                        conn.Dispose()

                    End Try


                    ' No existing online row: the lastlogin timestamp is updated, then the main
                    ' form is filled in the current language and the global gold and vip flags are
                    ' set.
                    If myData3.Rows.Count() = 0 Then
                        'verifica se esta onilne
                        myData7.Clear()

                        conn = New MySqlConnection()
                        conn.ConnectionString = "server=" & servidorbd & ";user id=dbuser;password=YOUR_DB_PASSWORD;database=Jalmevo"
                        SQL = "UPDATE users SET lastlogin=now() where cod=@coduser"
                        Try
                            conn.Open()
                            Try
                                myCommand.Connection = conn
                                myCommand.CommandText = SQL
                                myCommand.Parameters.Clear()
                                myCommand.Parameters.AddWithValue("@coduser", coduser)
                                myAdapter.SelectCommand = myCommand
                                ' Fill is used to execute the UPDATE. It returns no rows, and
                                ' myData7 is cleared right after.
                                myAdapter.Fill(myData7)
                            Catch sqlerror As MySqlException
                                MsgBox("Direct IP erro : " & sqlerror.Message)
                            End Try
                            conn.Close()
                        Catch sqlexception As MySqlException
                            MsgBox("Não foi posssivel conectar ao Direct IP - Tente novamente mais tarde ou entre em contato com o suporte. (suporte@servicehost.example)")
                            Me.Close()
                        Finally
                            conn.Dispose()
                        End Try
                        myData7.Clear()
                        principal.Show()
                        Me.Hide()
                        ' Label23 takes column 7 and drives the global gold flag, and Label24
                        ' takes column 4 and drives vip. Each is compared with "nao" before it is
                        ' replaced by a localized yes or no.
                        principal.Label11.Text = myData.Rows(0).Item(0).ToString
                        principal.Label12.Text = myData.Rows(0).Item(2).ToString
                        principal.Label13.Text = myData.Rows(0).Item(3).ToString
                        principal.Label14.Text = myData.Rows(0).Item(4).ToString
                        principal.Label22.Text = myData.Rows(0).Item(0).ToString
                        principal.Label23.Text = myData.Rows(0).Item(7).ToString
                        principal.Label24.Text = myData.Rows(0).Item(4).ToString
                        principal.Label25.Text = nomeservidor
                        ' Credit days add up: 60 when Label23 is not "nao" and 30 when Label24 is
                        ' not "nao". Both give 90, and neither gives 0, which leaves Label33
                        ' unchanged.
                        diasDEcredito = 0
                        If principal.Label23.Text = "nao" Then
                            principal.Label23.ForeColor = Color.Red
                            If language1 = "ptbr" Then
                                principal.Label23.Text = "Não"
                            End If
                            ' An empty language1 is displayed like Portuguese, matching the
                            ' default applied at the start of this method.
                            If language1 = "" Then
                                principal.Label23.Text = "Não"
                            End If
                            If language1 = "enus" Then
                                principal.Label23.Text = "NO"
                            End If
                            If language1 = "eses" Then
                                principal.Label23.Text = "NO"
                            End If
                            gold = "nao"
                        Else
                            gold = "sim"
                            If language1 = "ptbr" Then
                                principal.Label23.Text = "Sim"
                            End If
                            If language1 = "" Then
                                principal.Label23.Text = "Sim"
                            End If
                            If language1 = "enus" Then
                                principal.Label23.Text = "YES"
                            End If
                            If language1 = "eses" Then
                                principal.Label23.Text = "SÍ"
                            End If
                            principal.Label23.ForeColor = Color.Green
                            diasDEcredito = diasDEcredito + 60
                        End If
                        If principal.Label24.Text = "nao" Then
                            vip = "nao"
                            principal.Label24.ForeColor = Color.Red
                            If language1 = "ptbr" Then
                                principal.Label24.Text = "Não"
                            End If
                            If language1 = "" Then
                                principal.Label24.Text = "Não"
                            End If
                            If language1 = "enus" Then
                                principal.Label24.Text = "NO"
                            End If
                            If language1 = "eses" Then
                                principal.Label24.Text = "NO"
                            End If

                        Else
                            vip = "sim"
                            If language1 = "ptbr" Then
                                principal.Label24.Text = "Sim"
                            End If
                            If language1 = "" Then
                                principal.Label24.Text = "Sim"
                            End If
                            If language1 = "enus" Then
                                principal.Label24.Text = "YES"
                            End If
                            If language1 = "eses" Then
                                principal.Label24.Text = "SÍ"
                            End If

                            principal.Label24.ForeColor = Color.Green
                            diasDEcredito = diasDEcredito + 30
                        End If
                        If diasDEcredito <> 0 Then
                            If language1 = "ptbr" Then
                                principal.Label33.Text = diasDEcredito.ToString & " dias"
                            End If
                            If language1 = "" Then
                                principal.Label33.Text = diasDEcredito.ToString & " dias"
                            End If
                            If language1 = "enus" Then
                                principal.Label33.Text = diasDEcredito.ToString & " days"
                            End If
                            If language1 = "eses" Then
                                principal.Label33.Text = diasDEcredito.ToString & " días"
                            End If
                        End If
                    Else
                        ' An existing online row leads to this branch. It fills the same labels as
                        ' the other branch, but always in Portuguese, without the lastlogin
                        ' update, without setting the gold and vip globals, and with Label25 read
                        ' straight from column 5 without the fallback.
                        expira = myData3.Rows(0).Item(2).ToString
                        principal.Show()
                        Me.Hide()

                        principal.Label11.Text = myData.Rows(0).Item(0).ToString
                        principal.Label12.Text = myData.Rows(0).Item(2).ToString
                        principal.Label13.Text = myData.Rows(0).Item(3).ToString
                        principal.Label14.Text = myData.Rows(0).Item(4).ToString
                        principal.Label22.Text = myData.Rows(0).Item(0).ToString
                        principal.Label23.Text = myData.Rows(0).Item(7).ToString
                        principal.Label24.Text = myData.Rows(0).Item(4).ToString
                        principal.Label25.Text = myData.Rows(0).Item(5).ToString
                        diasDEcredito = 0
                        If principal.Label23.Text = "nao" Then
                            principal.Label23.ForeColor = Color.Red
                            principal.Label23.Text = "Não"
                        Else
                            principal.Label23.Text = "Sim"
                            principal.Label23.ForeColor = Color.Green
                            diasDEcredito = diasDEcredito + 60
                        End If
                        If principal.Label24.Text = "nao" Then
                            principal.Label24.ForeColor = Color.Red
                            principal.Label24.Text = "Não"
                        Else
                            principal.Label24.Text = "Sim"
                            principal.Label24.ForeColor = Color.Green
                            diasDEcredito = diasDEcredito + 30
                        End If
                        If diasDEcredito <> 0 Then
                            principal.Label33.Text = diasDEcredito.ToString & " dias"
                        End If
                    End If
                End If
            Else
                MsgBox("Senha incorreta!")
            End If

        End If

        ' Whatever the outcome, the button is re-enabled and its text reset to the Portuguese
        ' caption, even when another language is active.
        Button4.Enabled = True
        Button4.Text = "Logar"
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, so focus moves to the next control in tab order instead of
    ''' submitting.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        MsgBox(My.Settings.check)
    End Sub

    ''' <summary>
    ''' Stores the choice in My.Settings so that Load applies the same texts on the next start, and
    ''' updates language1 for the current session.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        language1 = "ptbr"
        My.Settings.lang = "ptbr"
        Label5.Text = "Login"
        Label6.Text = "Senha"
        CheckBox1.Text = "Salvar senha"
        CheckBox2.Text = "Recuperar senha"
        Button4.Text = "Logar"
        Button5.Text = "Criar conta"
        Label2.Text = "Portugues-BR"

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        My.Settings.lang = "enus"
        language1 = "enus"
        Label5.Text = "Login"
        Label6.Text = "Password"
        CheckBox1.Text = "Save password"
        CheckBox2.Text = "Recover password"
        Button4.Text = "Login"
        Button5.Text = "Create account"
        Label2.Text = "English-US"
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Closes the registration form and the old main form as well as disposing this one.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        cadastro.Close()
        Me.Dispose()
        principalANTIGO.Close()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Each tick undoes a maximize, so the form cannot stay maximized.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    ''' <summary>
    ''' Same texts as the Spanish block in Load, apart from the lowercase Label6 caption, and the
    ''' same settings update as the other language buttons.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        My.Settings.lang = "eses"
        language1 = "eses"
        Label5.Text = "Login"
        Label6.Text = "contraseña"
        CheckBox1.Text = "Guardar contraseña"
        CheckBox2.Text = "Recuperar la contraseña"
        Button4.Text = "Iniciar la sesión"
        Button5.Text = "Crear una cuenta"
        Label2.Text = "Español-ES"
    End Sub

    ''' <summary>
    ''' Hides the login form and shows the registration form.
    ''' </summary>
    Private Sub Button5_Click_2(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Hide()
        cadastro.Show()

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    ''' <summary>
    ''' CheckStateChanged fires on every state change, unticking included, and each time it opens
    ''' the password-recovery form.
    ''' </summary>
    Private Sub CheckBox2_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckStateChanged
        Me.Hide()
        recuperarsenha.Show()
    End Sub

    Private Sub Button7_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button7_Click_2(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button7_Click_3(sender As Object, e As EventArgs)
        Dim process1 As Process = Process.Start("widecap.exe")
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub AutomaticUpdater1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub UpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button7_Click_4(sender As Object, e As EventArgs)
        Timer2.Enabled = True
    End Sub

    Private Sub AutomaticUpdater1_HandleCreated(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Timer2 stays enabled after its tick, so it keeps setting Timer3.Enabled on every interval.
    ''' Timer3's own handler does nothing.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer3.Enabled = True
    End Sub

    Private Sub AutomaticUpdater1_UpdateAvailable(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button7_Click_5(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button7_Click_6(sender As Object, e As EventArgs)

    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

    End Sub

    ''' <summary>
    ''' Checks the three launcher files in a fixed Program Files folder and reports how many of the
    ''' three exist, one message per missing file.
    ''' </summary>
    Private Sub Button7_Click_7(sender As Object, e As EventArgs) Handles Button7.Click

        Dim teste As Integer
        teste = 0
        If Not File.Exists("C:\Program Files (x86)\Evrivio Software\Jalmevo Launcher 0.9.0\JalmeVoLSP.exe") Then
            MsgBox("Arquivo JalmeVoLSP.exe não encontrado!")

        Else
            teste = teste + 1
        End If
        If Not File.Exists("C:\Program Files (x86)\Evrivio Software\Jalmevo Launcher 0.9.0\JalmeVoLSP.exe64.exe") Then
            MsgBox("Arquivo JalmeVoLSP.exe64.exe não encontrado!")
        Else
            teste = teste + 1
        End If
        If Not File.Exists("C:\Program Files (x86)\Evrivio Software\Jalmevo Launcher 0.9.0\JalmeVo.exe") Then
            MsgBox("Arquivo JalmeVo.exe não encontrado!")
        Else
            teste = teste + 1
        End If
        MsgBox("Foram encontrados " & teste & " arquiv")

    End Sub

    'IDENTIFICA OS ARQUIVOS DO DIRECT IP QUE ESTAO FALTANDO
    Private Sub Button8_Click_1(sender As Object, e As EventArgs) Handles Button8.Click
        ' Same check against Application.StartupPath. The count is kept but not shown; the last
        ' message is always "FIM".
        Dim teste As Integer
        teste = 0
        If Not File.Exists(Path.Combine(Application.StartupPath, "JalmeVoLSP.exe")) Then
            MsgBox("Arquivo JalmeVoLSP.exe não encontrado!")

        Else
            teste = teste + 1
        End If
        If Not File.Exists(Path.Combine(Application.StartupPath, "JalmeVoLSP64.exe")) Then
            MsgBox("Arquivo JalmeVoLSP64.exe não encontrado!")
        Else
            teste = teste + 1
        End If
        If Not File.Exists(Path.Combine(Application.StartupPath, "JalmeVo.exe")) Then
            MsgBox("Arquivo JalmeVo.exe não encontrado!")
        Else
            teste = teste + 1
        End If
        MsgBox("FIM")

    End Sub

    ''' <summary>
    ''' Reads each entry under the machine-wide Uninstall key and compares its DisplayName with four
    ''' exact names. A name with a different version suffix does not match. Each match shows a
    ''' warning and increments the global contador that RunWorkerCompleted reads.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        'VERIFICA SE PODE HAVER ALGUM CONFLITO COM OUTROS PROGRAMAS INSTALADOS

        Dim fullKeyName As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
        contador = 0
        Dim fullKey As Microsoft.Win32.RegistryKey
        Dim subKey As Microsoft.Win32.RegistryKey
        ' OpenSubKey returns Nothing when the key cannot be opened, and the loop below uses
        ' fullKey without checking for that.
        fullKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(fullKeyName)

        ' Loops through every subkey and checks its DisplayName value
        Dim subKeyName As String
        For Each subKeyName In fullKey.GetSubKeyNames()
            subKey = fullKey.OpenSubKey(subKeyName)
            ' Entries without a DisplayName value are skipped before the string comparisons.
            If subKey.GetValue("DisplayName") IsNot Nothing Then
                If subKey.GetValue("DisplayName") = "PingBetter" Then
                    MsgBox("O programa PingBetter está instalado, o JalmeVo pode não funcionar corretamente com esse software instalado. Recomendamos que você desinstale esse sofware e reinicie o seu computador.", MsgBoxStyle.Exclamation)
                    contador = contador + 1
                End If
                If subKey.GetValue("DisplayName") = "Smoothping Elite" Then
                    MsgBox("O programa Smoothping Elite está instalado, o JalmeVo pode não funcionar corretamente com esse software instalado. Recomendamos que você desinstale esse sofware e reinicie o seu computador.", MsgBoxStyle.Exclamation)
                    contador = contador + 1
                End If
                If subKey.GetValue("DisplayName") = "BattlePing 1.3.0.3" Then
                    MsgBox("O programa BatlePing está instalado, o JalmeVo pode não funcionar corretamente com esse software instalado. Recomendamos que você desinstale esse sofware e reinicie o seu computador.", MsgBoxStyle.Exclamation)
                    contador = contador + 1
                End If
                If subKey.GetValue("DisplayName") = "WTFast 1.82" Then
                    MsgBox("O programa WTFast está instalado, o JalmeVo pode não funcionar corretamente com esse software instalado. Recomendamos que você desinstale esse sofware e reinicie o seu computador.", MsgBoxStyle.Exclamation)
                    contador = contador + 1
                End If

            End If

        Next
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        ' contador selects the message: 1 gets the singular text, 2 or more get the count, and 0
        ' shows nothing and leaves the form open.
        If contador = 1 Then
            MsgBox("Existe 1 programa instalado em seu computador que é incompatível com o JalmeVo. Remova esse programa e tente novamente.", MsgBoxStyle.Critical)
            Close()
            Me.Hide()
        End If
        If contador > 1 Then
            MsgBox("Existem " & contador & " programas instalados em seu computador que são incompatíveis com o JalmeVo. Remova esses programas e tente novamente.", MsgBoxStyle.Critical)
            Close()
            Me.Hide()
        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs)
        My.Settings.lang = ""
    End Sub

    Private Sub Button9_Click_1(sender As Object, e As EventArgs)
        MsgBox(servidorbd)
    End Sub
End Class
