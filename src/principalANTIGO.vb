Imports MySql.Data.MySqlClient
Imports System.Net
Imports System.Net.NetworkInformation
Imports Microsoft.Win32
Imports System.ServiceProcess

''' <summary>
''' Main window after login: it lists game servers from the servidores table, registers the user in
''' the online table and keeps that row current while the form is open. Load fills the grid, reads
''' the public address text and inserts or updates the user's online row. It then stores that row's
''' cod in Label19 and starts Timer2 (heartbeat) and Timer3 (session check). Clicking a grid row
''' copies its columns into labels and pings the host, Timer1 repeats the ping, Conectar starts
''' cl.exe for that server, and desconectar or closing the form kills the helper processes. Every
''' query shares myCommand, myAdapter and the SQL field with a fresh connection each time, and
''' labels carry state between handlers.
''' </summary>
Public Class principalANTIGO

    ''' <summary>
    ''' Only Timer2 and Timer3 use this field; Load and Button1_Click declare a local conn that
    ''' hides it for the whole method.
    ''' </summary>
    Dim conn As New MySqlConnection
    Dim conn2 As New MySqlConnection
    ''' <summary>
    ''' Shared by every query in the form, so each use resets Connection and CommandText and clears
    ''' Parameters first; otherwise parameters from the previous statement would stay attached.
    ''' </summary>
    Dim myCommand As New MySqlCommand
    Dim myAdapter As New MySqlDataAdapter
    ''' <summary>
    ''' Holds the server list bound to DataGridView1; INSERT and UPDATE statements are also run
    ''' through Fill into it, and since they return no result set they add no rows.
    ''' </summary>
    Dim myData As New DataTable
    ''' <summary>
    ''' Result of the "is this user in online" lookup; it is cleared before each lookup so
    ''' Rows.Count reflects only that query.
    ''' </summary>
    Dim myData2 As New DataTable
    ''' <summary>
    ''' Holds the cod of the user's online row; Timer3 compares it against the cod saved in Label19
    ''' at load.
    ''' </summary>
    Dim myData4 As New DataTable  'data3 esta sendo usado no login
    Dim SQL As String

    ''' <summary>
    ''' Win32 hit-test message and its client and caption results, used by WndProc.
    ''' </summary>
    Dim WM_NCHITTEST As Integer = &H84
    Dim HTCLIENT As Integer = &H1
    Dim HTCAPTION As Integer = &H2

    ''' <summary>
    ''' The base class does the hit test first, and only a client-area result is rewritten as
    ''' caption, so dragging on empty form area moves the window like a title bar while child
    ''' controls still get their own clicks.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST Then
            If m.Result = New IntPtr(HTCLIENT) Then
                m.Result = New IntPtr(HTCAPTION)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking the form restores it; together with MaximizedBoundsChanged and Timer4 this
    ''' keeps the form from staying maximized.
    ''' </summary>
    Private Sub principal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Kills every process named cl or connect when the form closes, so the cl.exe started by
    ''' Conectar_Click does not outlive the window.
    ''' </summary>
    Private Sub principal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim deletar As System.Diagnostics.Process

        Dim myProc As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("cl")
        For Each deletar In myProc
            deletar.Kill()
        Next
        myProc = System.Diagnostics.Process.GetProcessesByName("connect")
        For Each deletar In myProc
            deletar.Kill()
        Next

    End Sub

    Private Sub principal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Order matters here: the grid must be filled before its columns can be aligned or hidden, and
    ''' the online row must exist before Timer2 and Timer3 start.
    ''' </summary>
    Private Sub principalANTIGO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The two browser controls only display remote pages; nothing in this form reads their
        ' content.
        WebBrowser2.Navigate("http://www.servidor.example/launcherurl/launcherconcursotop.html")
        WebBrowser1.Navigate("http://www.servidor.example/launcherurl/launchergoldnovobot.html")
        MaximizeBox = False

        Dim conn As New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        ' Handlers read the grid by column index (0 nome, 1 online, 2 ip, 3 dns, 4 gold, 5 ping),
        ' so reordering this SELECT changes what DataGridView1_CellClick and Conectar_Click pick
        ' up.
        SQL = "SELECT nome,online,ip,dns,gold,ping FROM servidores order by nome"
        ' The inner Catch reports query errors, the outer one reports failure to open, and Finally
        ' disposes the connection on both paths.
        Try
            conn.Open()
            Try
                myCommand.Connection = conn
                myCommand.CommandText = SQL
                myAdapter.SelectCommand = myCommand
                myAdapter.Fill(myData)
                DataGridView1.DataSource = myData
            Catch ex As MySqlException
                MsgBox("Direct IP erro : " & ex.Message)
            End Try

            conn.Close()
        Catch ex As MySqlException
            MessageBox.Show("Direct IP erro : " & ex.Message)
        Finally
            conn.Dispose()
        End Try

        ' Rebinds even when the query failed, so the grid then shows whatever myData already
        ' holds, which is empty on a first-load failure.
        DataGridView1.DataSource = myData

        Dim result As String
        result = "0"
        ' Adds each row's online cell (column 1) onto result, which starts at "0" and becomes the
        ' prefix of Button1's text.
        For Each x As DataGridViewRow In DataGridView1.Rows
            result += x.Cells(1).Value
        Next


        ' Only the exact value "English-US" on the login form selects English text; any other
        ' value gives the Portuguese label.
        If login.Label2.Text = "English-US" Then 'language idiom
            Me.Button1.Text = result + " Players online - Refresh list"
            Me.Label8.Text = "English-US"
        Else
            Me.Button1.Text = result + " Jogadores online - Atualizar lista"
        End If

        DataGridView1.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The downloaded text is shown unparsed in Label18 and is later written as @ip into the
        ' online table by this method and by Timer2.
        Dim client As New WebClient
        Dim download As String
        download = client.DownloadString("http://automation.whatismyip.com/n09230945.asp")
        Label18.Text = download


        conn = New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        ' Looks up the user by the name typed on the login form; myData2 is cleared first so a
        ' stale row cannot make the user look present.
        SQL = "SELECT usuario,cod FROM online where usuario=@usuario"
        myCommand.Parameters.Clear()
        myCommand.Parameters.AddWithValue("@usuario", login.TextBox1.Text)
        myData2.Clear()
        Try
            conn.Open()
            Try
                myCommand.Connection = conn
                myCommand.CommandText = SQL
                myAdapter.SelectCommand = myCommand

                myAdapter.Fill(myData2)
            Catch ex As MySqlException
                MsgBox("Direct IP erro : " & ex.Message)
            End Try

            conn.Close()
        Catch ex As MySqlException
            MessageBox.Show("Direct IP erro : " & ex.Message)
        Finally
            conn.Dispose()
        End Try
        conn = New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        ' Absent row: insert with servidor 'nenhum servidor' and both timestamps set to now().
        ' Present row: only ultatividade and ip are refreshed.
        If myData2.Rows.Count = 0 Then 'se o usuario não estiver na tabela online inserir join ver 1.0
            SQL = "insert into online (usuario,servidor,horalogin,ultatividade,ip) values (@usuario,'nenhum servidor',now(),now(),@ip);"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@usuario", login.TextBox1.Text)
            myCommand.Parameters.AddWithValue("@ip", Label18.Text)
            Try
                conn.Open()
                Try
                    myCommand.Connection = conn
                    myCommand.CommandText = SQL
                    myAdapter.SelectCommand = myCommand

                    ' Fill is used to execute the INSERT; it adds nothing to myData because the
                    ' statement returns no rows.
                    myAdapter.Fill(myData)
                Catch ex As MySqlException
                    MsgBox("Direct IP erro : " & ex.Message)
                End Try
                conn.Close()
            Catch ex As MySqlException
                MessageBox.Show("Direct IP erro : " & ex.Message)
            Finally
                conn.Dispose()
            End Try
        Else
            SQL = "UPDATE online SET ultatividade=now(),ip =@ip where usuario = @usuario;"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@ip", Label18.Text)
            ' The UPDATE matches on Label15.Text, the same user value Timer2 uses, whereas the
            ' lookup above used login.TextBox1.
            myCommand.Parameters.AddWithValue("@usuario", Label15.Text)
            Try
                conn.Open()
                Try
                    myCommand.Connection = conn
                    myCommand.CommandText = SQL
                    myAdapter.SelectCommand = myCommand

                    myAdapter.Fill(myData)
                Catch ex As MySqlException
                    MsgBox("Direct IP erro : " & ex.Message)
                End Try

                conn.Close()
            Catch ex As MySqlException
                MessageBox.Show("Direct IP erro : " & ex.Message)
            Finally
                conn.Dispose()
            End Try
        End If

        conn = New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        ' Reads cod after the insert or update, so a row created just above is also found.
        SQL = "SELECT cod FROM online where usuario=@usuario"
        myCommand.Parameters.Clear()
        myCommand.Parameters.AddWithValue("@usuario", login.TextBox1.Text)

        Try
            conn.Open()
            Try
                myCommand.Connection = conn
                myCommand.CommandText = SQL
                myAdapter.SelectCommand = myCommand

                myAdapter.Fill(myData4)
            Catch ex As MySqlException
                MsgBox("Direct IP erro : " & ex.Message)
            End Try

            conn.Close()
        Catch ex As MySqlException
            MessageBox.Show("Direct IP erro : " & ex.Message)
        Finally
            conn.Dispose()
        End Try

        ' Label19 keeps the cod seen at login; Timer3 later treats a different cod for the same
        ' user as another session. With no row, Label19 keeps its current text.
        If myData4.Rows.Count > 0 Then Label19.Text = myData4.Rows(0).Item(0).ToString
        ' Both timers start only after the online row has been written, so the first heartbeat
        ' normally finds it.
        Timer2.Enabled = True
        Timer3.Enabled = True

        PictureBox1.Visible = False

        ' These columns are generated from the DataTable on binding, so they can only be hidden
        ' afterwards; they stay in the rows and are still read by index in
        ' DataGridView1_CellClick.
        Me.DataGridView1.Columns("ip").Visible = False
        Me.DataGridView1.Columns("dns").Visible = False
        Me.DataGridView1.Columns("gold").Visible = False
        Me.DataGridView1.Columns("ping").Visible = False

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        myData.Clear()
        DataGridView1.DataSource = myData

        Dim conn As New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        SQL = "SELECT nome,online,ip,dns,gold,ping FROM servidores order by nome"
        myCommand.Parameters.Clear()
        Try
            conn.Open()
            Try
                myCommand.Connection = conn
                myCommand.CommandText = SQL
                myAdapter.SelectCommand = myCommand
                myAdapter.Fill(myData)
                DataGridView1.DataSource = myData
            Catch ex As MySqlException
                MsgBox("Direct IP erro : " & ex.Message)
            End Try

            conn.Close()
        Catch ex As MySqlException
            MessageBox.Show("Direct IP erro : " & ex.Message)
        Finally
            conn.Dispose()
        End Try

        DataGridView1.DataSource = myData

        Dim result As String
        result = "0"
        For Each x As DataGridViewRow In DataGridView1.Rows
            result += x.Cells(1).Value
        Next


        If login.Label2.Text = "English-US" Then 'language idiom
            Me.Button1.Text = result + " Players online - Refresh list"
            Me.Label8.Text = "English-US"
        Else
            Me.Button1.Text = result + " Jogadores online - Atualizar lista"
        End If
        DataGridView1.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


    End Sub


    ''' <summary>
    ''' Copies the clicked row into labels that later handlers read: Label14 (ip) for pinging,
    ''' Label22 (dns) as cl.exe's argument, Label30 (gold) for the gold check, Label24 (name) for
    ''' the heartbeat, Label31 (ping column) subtracted from the measured time.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Conectar.Enabled = True
        servidorselecionado.Text = DataGridView1.CurrentRow.Cells.Item(0).Value.ToString 'pega o nome
        jogadoresonline.Text = DataGridView1.CurrentRow.Cells.Item(1).Value.ToString
        Label14.Text = DataGridView1.CurrentRow.Cells.Item(2).Value.ToString 'aqui pega o ip e poem na label invisivel

        Label30.Text = DataGridView1.CurrentRow.Cells.Item(4).Value.ToString
        Label22.Text = DataGridView1.CurrentRow.Cells.Item(3).Value.ToString 'dns
        Label24.Text = DataGridView1.CurrentRow.Cells.Item(0).Value.ToString 'nome do servidor conectado
        Label31.Text = DataGridView1.CurrentRow.Cells.Item(5).Value.ToString

        Dim pingSender As New System.Net.NetworkInformation.Ping()
        Dim options As New PingOptions()

        ' Use the default Ttl value which is 128,
        ' but change the fragmentation behavior.
        options.DontFragment = True

        ' Create a buffer of 32 bytes of data to be transmitted.
        Dim data As String = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa"
        Dim buffer() As Byte = System.Text.Encoding.ASCII.GetBytes(data)
        Dim timeout As Integer = 2400 'ms
        ' Send is synchronous, so the form does not respond for up to the 2400 ms timeout while it
        ' waits for the reply.
        Dim reply As PingReply = pingSender.Send(Label14.Text, timeout, buffer, options)
        pingSender.Dispose()

        If reply.Status = IPStatus.Success Then
            Dim pingMs As Integer
            ' Label31.Text is converted implicitly to a number: a 80 ms round trip with 30 in the
            ' ping column shows "50 ms ". Text that is not numeric throws InvalidCastException
            ' here.
            pingMs = reply.RoundtripTime - Label31.Text
            Me.ping.Text = pingMs.ToString & " ms "
            Me.ping.ForeColor = Color.Green
            ' On success Conectar follows the form's own Enabled state; on failure it is disabled
            ' so an unreachable server cannot be chosen.
            Me.Conectar.Enabled = Me.Enabled
        Else
            Me.ping.Text = ""
            Me.ping.ForeColor = Color.Red
            Me.Conectar.Enabled = False
        End If
        ' Starts Timer1 so the selected server keeps being re-pinged after this first check.
        Timer1.Enabled = True


    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' The timer is stopped while the blocking ping runs and restarted at the end, so ticks are
    ''' spaced from the end of one ping to the start of the next. Unlike the click handler, it also
    ''' rewrites Conectar's caption for the online and offline cases.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Dim pingSender As New Ping()
        Dim options As New PingOptions()

        ' Use the default Ttl value which is 128,
        ' but change the fragmentation behavior.
        options.DontFragment = True

        ' Create a buffer of 32 bytes of data to be transmitted.
        Dim data As String = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa"
        Dim buffer() As Byte = System.Text.Encoding.ASCII.GetBytes(data)
        Dim timeout As Integer = 2400 'ms
        Dim reply As PingReply = pingSender.Send(Label14.Text, timeout, buffer, options)
        pingSender.Dispose()

        If reply.Status = IPStatus.Success Then
            Dim pingMs As Integer
            pingMs = reply.RoundtripTime - Label31.Text
            Me.ping.Text = pingMs.ToString & " ms "
            Me.ping.ForeColor = Color.Green
            Me.Conectar.Enabled = True
            Me.Conectar.Text = "CONECTAR EM " + servidorselecionado.Text.ToUpper
        Else
            Me.ping.Text = ""
            Me.ping.ForeColor = Color.Red
            Me.Conectar.Enabled = False
            Me.Conectar.Text = "SERVIDOR OFFLINE - TENTE OUTRO"
        End If
        Timer1.Enabled = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DataGridView1.Columns.Item(0).DefaultCellStyle.BackColor = Color.Silver
        Me.DataGridView1.Columns.Item(1).DefaultCellStyle.BackColor = Color.Silver
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button6_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Heartbeat: checks that the user's online row still exists, re-inserts it if not, and
    ''' otherwise refreshes ultatividade, ip and the current server name.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False

        Dim DIRERRO2 As String

        conn = New MySqlConnection
        myData2.Clear()

        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        SQL = "SELECT usuario FROM online where usuario=@usuario"
        myCommand.Parameters.Clear()
        ' Uses Label15.Text as the user name, the same value the UPDATE below matches on.
        myCommand.Parameters.AddWithValue("@usuario", Label15.Text)
        'atualiza a ultatividade a cada 20 segundos
        Try
            conn.Open()
            Try
                myCommand.Connection = conn
                myCommand.CommandText = SQL
                myAdapter.SelectCommand = myCommand

                ' Query errors are swallowed here; only a failure to open the connection reaches
                ' the counting Catch below.
                myAdapter.Fill(myData2)
            Catch ex As MySqlException
            End Try

            conn.Close()
        Catch ex As MySqlException

            ' Label1 counts failed connection attempts through implicit conversion ("2" + 1 gives
            ' 3); when it reaches "4" both the login form and this form are closed.
            DIRERRO2 = Label1.Text + 1
            Label1.Text = DIRERRO2
            If Label1.Text = "4" Then
                MsgBox("Você foi desconectado do Direct IP. Verifique sua conexão com a internet ou tente novamente mais tarde.")
                login.Close()
                Me.Close()
            End If
        Finally
            conn.Dispose()
        End Try

        ' After a failed open myData2 stays empty, so the insert branch runs, and since that
        ' branch does not reset Label1, consecutive failures keep adding up.
        conn = New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        If myData2.Rows.Count = 0 Then 'se o usuario não estiver na tabela online inserir join ver 1.0
            SQL = "insert into online (usuario,servidor,horalogin,ultatividade,ip) values (@usuario,'nenhum servidor',now(),now(),@ip);"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@usuario", Label15.Text)
            myCommand.Parameters.AddWithValue("@ip", Label18.Text)
            Try
                conn.Open()
                Try
                    myCommand.Connection = conn
                    myCommand.CommandText = SQL
                    myAdapter.SelectCommand = myCommand

                    myAdapter.Fill(myData)
                Catch ex As MySqlException
                End Try
                conn.Close()

            Catch ex As MySqlException
            Finally
                conn.Dispose()
            End Try
        Else
            ' Also records servidor from Label24, which row clicks, Conectar_Click and
            ' desconectar_Click keep up to date.
            SQL = "UPDATE online SET ultatividade=now(),ip =@ip,servidor =@servidor where usuario = @usuario;"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@ip", Label18.Text)
            myCommand.Parameters.AddWithValue("@servidor", Label24.Text)
            myCommand.Parameters.AddWithValue("@usuario", Label15.Text)
            ' Finding the row means the server answered, so the failure counter starts again from
            ' "0".
            Label1.Text = "0"
            Try
                conn.Open()
                Try
                    myCommand.Connection = conn
                    myCommand.CommandText = SQL
                    myAdapter.SelectCommand = myCommand

                    myAdapter.Fill(myData)
                Catch ex As MySqlException
                    ' A failed UPDATE also counts toward the limit of 4, though the close check
                    ' runs only in the open-failure path above.
                    DIRERRO2 = Label1.Text + 1
                    Label1.Text = DIRERRO2
                End Try

                conn.Close()
            Catch ex As MySqlException
            Finally
                conn.Dispose()


            End Try
        End If

        ' Re-enabled last, so a slow round of queries never overlaps the next tick.
        Timer2.Enabled = True
    End Sub


    Private Sub Button6_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Session check: if the user's online row now carries a cod different from the one saved at
    ''' login, this client ends itself.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False

        myData4.Clear()

        conn = New MySqlConnection
        conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
        SQL = "SELECT cod FROM online where usuario=@usuario"
        myCommand.Parameters.Clear()
        ' Looks up by the login form's name, while Timer2 uses Label15.Text.
        myCommand.Parameters.AddWithValue("@usuario", login.TextBox1.Text)

        Try
            conn.Open()
            Try
                myCommand.Connection = conn
                myCommand.CommandText = SQL
                myAdapter.SelectCommand = myCommand

                myAdapter.Fill(myData4)
            Catch ex As MySqlException
            End Try

            conn.Close()
        Catch ex As MySqlException
        Finally
            conn.Dispose()
        End Try

        ' No row means nothing to compare; Timer2 will re-insert it on its next tick.
        If myData4.Rows.Count = 0 Then
        Else
            Label20.Text = myData4.Rows(0).Item(0).ToString
            ' The same cod means the row still belongs to this session, so nothing is done.
            If Label20.Text = Label19.Text Then
            Else
                myData4.Clear() 'limpa data 4
                conn = New MySqlConnection
                conn.ConnectionString = "server=" & servidorbd & ";user id=<DB_USER>;password=<DB_PASSWORD>;database=Jalmevo"
                ' Deletes by the cod this client recorded at login, Label19, not by the newer cod
                ' just read into Label20.
                SQL = "DELETE FROM online where cod=@cod"
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@cod", Label19.Text)
                Try
                    conn.Open()
                    Try
                        myCommand.Connection = conn
                        myCommand.CommandText = SQL
                        myAdapter.SelectCommand = myCommand

                        myAdapter.Fill(myData4)
                    Catch ex As MySqlException
                    End Try

                    conn.Close()
                Catch ex As MySqlException
                Finally
                    conn.Dispose()
                End Try
                ' The form is hidden before the message box appears, then the login form and this
                ' form are closed.
                Me.Hide()
                MsgBox("você se conectou em outro local")
                login.Close()
                Me.Finalize()
                Me.Close()
            End If
        End If
        Timer3.Enabled = True

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Process.Start with a URL hands it to the shell, which opens the default browser.
        System.Diagnostics.Process.Start("http://www.facebook.com/#!/pages/Exemplo/100000000000000")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        System.Diagnostics.Process.Start("http://www.orkut.com.br/Main#Profile?uid=1000000000000000000")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        System.Diagnostics.Process.Start("http://twitter.com/_exemplo")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MsgBox("Em breve...")
    End Sub

    ''' <summary>
    ''' Both branches stop Timer1, record the server name in Label24, hide Conectar, show
    ''' desconectar and start cl.exe. A gold server (Label30 "sim") additionally requires Label32 to
    ''' read "sim".
    ''' </summary>
    Private Sub Conectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Conectar.Click


        If Label30.Text = "sim" Then 'se for vip

            If Label32.Text = "sim" Then

                Timer1.Enabled = False
                Label24.Text = DataGridView1.CurrentRow.Cells.Item(0).Value.ToString

                Conectar.Enabled = False
                desconectar.Visible = True

                Dim taAberto As Integer


                ' cl.exe is found by the usual process search from the working directory and path;
                ' QuoteArgument keeps a dns value with spaces or quotes as one argument.
                Shell("cl.exe -load " & QuoteArgument(Label22.Text) & " -pw <CL_PASSWORD>", AppWinStyle.Hide)

                ' WaitToComplete blocks the UI thread until the sound file finishes playing.
                My.Computer.Audio.Play("c1.wav", AudioPlayMode.WaitToComplete)
                Me.Conectar.Visible = False
                Me.Conectar.Enabled = True

                System.Diagnostics.Process.Start("widecap.exe", taAberto)

            Else
                MsgBox("SERVIDOR EXCLUSIVO PARA USUARIO GOLD! ESCOLHA OUTRO", MsgBoxStyle.Exclamation)
            End If
        Else ' não for vip
            Timer1.Enabled = False
            Label24.Text = DataGridView1.CurrentRow.Cells.Item(0).Value.ToString



            Conectar.Enabled = False

            desconectar.Visible = True


            Shell("cl.exe -load " & QuoteArgument(Label22.Text) & " -pw <CL_PASSWORD>", AppWinStyle.Hide)
            My.Computer.Audio.Play("c1.wav", AudioPlayMode.WaitToComplete)
            Me.Conectar.Visible = False
            Me.Conectar.Enabled = True

            Dim key As Microsoft.Win32.RegistryKey
            ' OpenSubKey returns Nothing when the key does not exist, so SetValue then throws
            ' NullReferenceException; desconectar_Click writes 0 to the same value.
            key = Registry.CurrentUser.OpenSubKey("Software\Bert's Software\widecap", True)
            key.SetValue("EnableWideCap", 1)
            key.Close()

        End If

    End Sub

    ''' <summary>
    ''' Quotes a string as one Windows command-line argument. Backslashes count as literal except
    ''' before a quote: a\"b becomes "a\\\"b", and a trailing C:\dir\ becomes "C:\dir\\" so the
    ''' closing quote is not escaped.
    ''' </summary>
    Private Shared Function QuoteArgument(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder("""")
        Dim backslashes As Integer = 0
        For Each c As Char In value
            ' Backslashes are only counted here, because how many to write depends on the
            ' character that follows them.
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                ' Before a quote, n backslashes become 2n+1: 2n give n literal backslashes and the
                ' last escapes the quote.
                sb.Append("\"c, backslashes * 2 + 1)
                backslashes = 0
                sb.Append(c)
            Else
                ' Before any other character backslashes are literal, so exactly the counted
                ' number is written back.
                sb.Append("\"c, backslashes)
                backslashes = 0
                sb.Append(c)
            End If
        Next
        ' Trailing backslashes are doubled because the closing quote follows; one backslash
        ' becomes two.
        sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Closing this form also runs FormClosed, which kills the cl and connect processes.
    ''' </summary>
    Private Sub Button6_Click_5(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
        login.Close()

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)


    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Me.WindowState = FormWindowState.Minimized


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PictureBox1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Resets Label24 to 'nenhum servidor' so the next heartbeat reports no server, then kills cl
    ''' and DirectCap and sets EnableWideCap back to 0.
    ''' </summary>
    Private Sub desconectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles desconectar.Click  'DESCONECTA O USUARIO


        Label24.Text = "nenhum servidor"
        Conectar.Visible = True
        desconectar.Visible = False

        ' The sound plays to the end before the processes are killed, because WaitToComplete
        ' blocks.
        My.Computer.Audio.Play("c2.wav", AudioPlayMode.WaitToComplete)

        Dim myProc As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("cl")
        Dim deletar As System.Diagnostics.Process
        For Each deletar In myProc
            deletar.Kill()
        Next

        Dim myproc2 As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("DirectCap") 'fechar o widecap
        Dim deletar2 As System.Diagnostics.Process


        'caso o widecap esteja aberto
        For Each deletar2 In myproc2
            deletar2.Kill()
        Next

        Dim key As Microsoft.Win32.RegistryKey
        ' As in Conectar_Click, a missing key makes OpenSubKey return Nothing and the SetValue
        ' call throw.
        key = Registry.CurrentUser.OpenSubKey("Software\Bert's Software\widecap", True)
        key.SetValue("EnableWideCap", 0)
        key.Close()
    End Sub

    Private Sub principal_MaximizedBoundsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximizedBoundsChanged

        ' Any change of maximized bounds puts the form back to normal size.
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub principal_MaximumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximumSizeChanged


    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub principal_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick


    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick


        ' Polling with Timer4 catches a maximize that reaches the form by any route and undoes it.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If


    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        MsgBox("ADICIONE NOSSO SUPORTE VIA MSN : (suporte@servidor.example)")
    End Sub

    Private Sub Button9_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows in Label13 whether at least one DirectCap process exists; Label13 is cleared first so
    ''' the result reflects only this poll.
    ''' </summary>
    Private Sub Timer5widecap_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5widecap.Tick 'verifica o status do DirectCap

        Label13.Text = "" 'aqui fica marcado se o direct cap esta aberto ou não
        Dim myProc As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("DirectCap")
        Dim deletar As System.Diagnostics.Process
        ' The loop only detects that the array is non-empty; with no processes the label stays
        ' empty and is then set to the closed text.
        For Each deletar In myProc
            Label13.Text = "DirectCAP ABERTO"
        Next
        If Label13.Text = "DirectCAP ABERTO" Then
        Else
            Label13.Text = "DirectCAP FECHADO"
        End If


    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

    End Sub
End Class
