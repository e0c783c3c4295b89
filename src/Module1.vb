' Holds shared helpers and module-wide Public state. The helpers find a file under a directory
' tree through IMAGEHLP, cut strings at a dot, read a Windows service status and the process
' pointer width, extract icons, and encode images as JPEG bytes. GetDataController unlocks a
' PCProxyLib DataController by answering its seed with CalculateAnswer, which hashes through
' MD5Encrypt.
Imports System.IO
Imports Microsoft.Win32
Imports PCProxyLib
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

Module Module1

    Public Const MAX_PATH As Integer = 260

    Declare Function SearchTreeForFile% Lib "IMAGEHLP.DLL" (ByVal lpRootPath$, ByVal lpInputName$, ByVal lpOutputName$)

    Declare Function ExtractIconEx Lib "shell32.dll" Alias "ExtractIconExA" (ByVal lpszFile As String, ByVal nIconIndex As Integer, ByRef phiconLarge As IntPtr, ByRef phiconSmall As IntPtr, ByVal nIcons As Integer) As Integer

    '--DECLARANDO A ROTINA PARA SE PROCURAR O ARQUIVO NO PC DO CLIENTE PARA PODER LER O REGISTRO DO PROGRAMA
    Public Function Procura_Arquivo(ByVal Caminho As String, _
            ByVal NomeArquivo As String) As String
        'Rotina Principal

        On Error GoTo Erro

        Dim Resultado As Long
        Dim Arquivo As Long
        Dim NomeCompletoArquivo As String


        ' The search writes a null-terminated path into this preallocated buffer of 520 spaces.
        NomeCompletoArquivo = Space(MAX_PATH * 2)


        Resultado = SearchTreeForFile(Caminho, NomeArquivo, NomeCompletoArquivo)

        If Resultado Then

            ' Text after the first Chr(0) is leftover padding, so it is cut off; a buffer without
            ' a null is returned whole.
            Arquivo = InStr(NomeCompletoArquivo, Chr(0))

            If Arquivo Then
                NomeCompletoArquivo = Left$(NomeCompletoArquivo, Arquivo - 1)
            End If


            Procura_Arquivo = NomeCompletoArquivo

        Else

            ' A search that finds nothing and any runtime error both give vbNullString.
            Procura_Arquivo = vbNullString
        End If

        Exit Function

Erro:

        Procura_Arquivo = vbNullString


    End Function
    Public Function LimpaString(ByVal value As String) As String
        Dim str As String = value
        ' Keeps only the text before the first dot: "1.2.3" gives "1". Text without a dot,
        ' including an empty string, comes back unchanged.
        Dim ponto As Integer = InStr(str, ".")
        If ponto > 0 Then
            str = Mid(str, 1, ponto - 1)
        End If
        Return str
    End Function

    Function CalculateAnswer(ByVal lQuestion As Long) As String
        Dim lAnswer As Long
        ' For a seed of 123456, this gives 456 * 456 = 207936.
        lAnswer = (lQuestion Mod 1000) * (lQuestion Mod 500)

        Dim CodePhrase As String = ""

        ' Builds the number followed by "salt", five times over, such as
        ' "207936salt207936salt...", before hashing.
        For I As Integer = 1 To 5
            CodePhrase = CodePhrase & CStr(lAnswer)
            CodePhrase = CodePhrase & "salt"
        Next

        Return LCase(MD5.MD5Encrypt(CodePhrase))
    End Function


    Public coduser, pingg, timeoutl, servidoratual As String

    Public servidorA, usuarioatual, aba, resultado, executavel, pathcorreto, jogoprocurado, encontrado, totaldeusuarios As String
    Public programaAtual, programaProcura, nomedoprograma, autorizado, JOGOexecutando As String


    'VARIAVEL PARA SER USADA PARA SABER OS DIAS DEPOIS QUE A GRANA ACABAR E OS CAMPOS DE LOGIN E SENHA FOREM ZERADOS----'
    Public diasDEcredito As Integer


    Public contador As Integer

    Public pingbom, pingruim, pingporcet As Long


    Public bits As Byte()
    Public pingreal As Integer

    Public ipreal As String
    Public ipeuropa As String
    Public nomeservidor As String
    Public servidorbd As String = "dbserver.example"
    Public idconexao, meta As Integer
    Public offline As Integer
    Public ms As String

    Public desconecta As Integer

    Public conta As Integer

    Public ipnovo As String
    Public DIFERENCA As Integer

    Public language1, gold, vip As String

    Public fechar As Integer = 1

    Public Function GetServiceStatus(ByVal strServiceName As String) As System.ServiceProcess.ServiceControllerStatus

        Dim objService As System.ServiceProcess.ServiceController = New System.ServiceProcess.ServiceController _
            (strServiceName)
        ' The status is copied out before Dispose, so the returned value does not depend on the
        ' controller object.
        Dim objServiceStatus As System.ServiceProcess.ServiceControllerStatus = objService.Status

        objService.Dispose()

        Return objServiceStatus

    End Function

    Function getWindowsRunningMode() As Integer
        ' IntPtr.Size is the pointer width of the running process. A width of 8 gives 64, and any
        ' other width gives 32.
        If IntPtr.Size = 8 Then
            Return 64

        Else
            Return 32
        End If
    End Function
    Public Function GetDataController() As PCProxyLib.DataController
        Dim cntrl As DataController = New DataController
        ' The seed is read from this same instance because Initialize expects the answer derived
        ' from it.
        Dim seed As Long = cntrl.GetSeed
        cntrl.Initialize(CalculateAnswer(seed))
        Return cntrl
    End Function
    Public Function ReturnIcon(Path As String, Index As Integer, Optional small As Boolean = False) As Icon
        Dim II_Handle As IntPtr
        Dim II_HandleS As IntPtr

        ExtractIconEx(Path, Index, II_Handle, II_HandleS, 1)

        ' If no large icon exists at Index, the call retries with the file's first icon.
        If II_Handle = IntPtr.Zero Then ExtractIconEx(Path, 0, II_Handle, II_HandleS, 1)

        ' Only the large handle is checked, even when the small icon is requested.
        If II_Handle <> IntPtr.Zero Then
            If Not small Then
                Return Icon.FromHandle(II_Handle)
            Else
                Return Icon.FromHandle(II_HandleS)
            End If
        Else
            Return Nothing
        End If
    End Function
    Public Function Tratar_imagem(ByVal img As System.Drawing.Image) As Byte()
        Dim stream As New System.IO.MemoryStream
        img.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
        ' não coloquei o In e nem o using aqui, mas pode fazer como preferir
        Return stream.ToArray
    End Function
    End Module
