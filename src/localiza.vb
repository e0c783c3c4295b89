' Locates a game executable on disk and writes its new location into registry entries. Loading the
' form only starts a timer; its first tick does all the work once. The file name is taken from a
' label, a timed progress bar runs, and then a fixed list of drive roots is searched in order. If
' a match is found, each registry program entry whose profile name matches another label gets the
' new path. Otherwise the user is told the game was not found and sent back to the main form.
Option Explicit On

Imports Microsoft.Win32
Imports System.Text.RegularExpressions

Public Class localiza

    ''' <summary>
    ''' The timer defers the work so the form is shown before the long search starts.
    ''' </summary>
    Private Sub localiza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes the tick body run only once.
        Timer1.Enabled = False
        Dim tibiaexe As String = Label6.Text

        ' For "C:\Games\Tibia.exe" this yields "Tibia.exe". If there is no ".exe" name, a ".bin"
        ' name is tried. If neither matches, exe1 stays "".
        Dim exe1 As String = Regex.Match(tibiaexe, "[^\\]+\.exe").Value
        If exe1 = "" Then
            exe1 = Regex.Match(tibiaexe, "[^\\]+\.bin").Value
        End If

        Dim max As Integer
        max = 10000
        Dim odometer As Integer = 0
        pb.Value = 0
        pb.Step = 1
        ' odometer reaches multiples of 100 exactly 100 times, giving 100 steps with a 100 ms
        ' pause each, about ten seconds. DoEvents keeps the form repainting during the pauses.
        For i As Integer = 0 To max
            odometer += 1

            If odometer Mod 100 = 0 Then
                pb.PerformStep()
                Application.DoEvents()
                System.Threading.Thread.Sleep(100)
            End If

        Next


        ' The first drive that returns a non-empty path wins, and the remaining drives are not
        ' searched.
        Dim tibiaexenovo As String = Procura_Arquivo("c:\", exe1)
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("d:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("e:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("f:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("g:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("h:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("i:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("j:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("l:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("m:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("n:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("o:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("p:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("q:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("x:\", exe1)
        End If
        If tibiaexenovo = "" Then
            tibiaexenovo = Procura_Arquivo("z:\", exe1)
        End If


        If tibiaexenovo = "" Then
            MsgBox("O jogo não foi encontrado! Tem certeza que instalou?")
            Me.Hide()
            principal.Show()
        Else

            Dim m1 As Integer = 0
            Dim zeros As Integer = Nothing
            ' m1 is 0, so "D" formats to "0" (length 1) and zeros becomes 8.
            zeros = (m1.ToString("D").Length) + 7
            m1 = 0
            While m1 < 60
                Dim m1a As String
                ' Produces key names "00000000" through "00000059". The increment comes after
                ' formatting, so 0 is included.
                m1a = m1.ToString("D" & zeros.ToString())

                m1 += 1
                ' The key is opened writable. A missing key returns Nothing and is skipped.
                Dim rKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Bert's Software\widecap\Programs\" & m1a, True)

                If rKey IsNot Nothing Then
                    Dim Value1 As String = CStr(rKey.GetValue("ProfileName"))
                    ' Only entries whose ProfileName equals Label4's text get the new Path.
                    If Value1 = Label4.Text Then
                        rKey.SetValue("Path", tibiaexenovo)
                    End If
                    rKey.Close()
                End If

            End While

            If MessageBox.Show("O jogo foi corrigido com sucesso! Reinicie o JalmeVo para que alterações tenham efeito. Reiniciar JalmeVo agora?", "Problema resolvido!!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                login.Close()
                principal.Close()
                principalANTIGO.Close()
                Me.Close()
            End If
            Me.Hide()
            principal.Show()

        End If

    End Sub
End Class
