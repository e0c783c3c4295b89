Imports System.IO
Imports Microsoft.Win32

' Locating the game for a proxifier profile whose file is missing.
<Collection("forms")>
Public Class LocalizaTests
    Implements IDisposable

    ''' <summary>
    ''' This is the same key principal_Filled walks, with subkeys numbered in eight digits as
    ''' m1.ToString("D8") writes them.
    ''' </summary>
    Private Const Programs As String = "Software\Bert's Software\widecap\Programs\"
    ''' <summary>
    ''' The search is expected to find this file under "d:\", so drive d: maps to /mnt/d here, and
    ''' "tibia.exe" matches Tibia.exe despite the case.
    ''' </summary>
    Private ReadOnly game As String = "/mnt/d/Jogos Teste/Tibia.exe"

    ''' <summary>
    ''' Profiles 0 and 2 share the name Tibia and none of these paths exists. principal_Filled
    ''' therefore stops at 00000000 and hands localiza "Tibia" and "C:\Jogos\Tibia\Tibia.exe".
    ''' </summary>
    Public Sub New()
        Global.Jalmevo.My.MySettings.Default.lang = "ptbr"
        Registry.CurrentUser.CreateSubKey("Software\Bert's Software\widecap").SetValue("EnableWideCap", 0)
        Profile("00000000", "Tibia", "C:\Jogos\Tibia\Tibia.exe")
        Profile("00000001", "Outro", "C:\Outro\Outro.exe")
        Profile("00000002", "Tibia", "D:\Antigo\Tibia.exe")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
        ' With False, no exception is thrown when the key is already gone.
        Registry.CurrentUser.DeleteSubKeyTree(Programs, False)
        If File.Exists(game) Then File.Delete(game)
    End Sub

    Private Sub Profile(ByVal key As String, ByVal name As String, ByVal gamePath As String)
        Dim profileKey As RegistryKey = Registry.CurrentUser.CreateSubKey(Programs & key)
        profileKey.SetValue("ProfileName", name)
        profileKey.SetValue("Path", gamePath)
    End Sub

    Private Function PathOf(ByVal key As String) As String
        Return CStr(Registry.CurrentUser.OpenSubKey(Programs & key).GetValue("Path"))
    End Function

    <Fact>
    Public Sub TheSearchFindsTheFileUnderTheDriveRootOrNothing()
        Directory.CreateDirectory(Path.GetDirectoryName(game))
        File.WriteAllText(game, "")
        Assert.Equal(game, Procura_Arquivo("d:\", "tibia.exe"))
        Assert.Null(Procura_Arquivo("d:\", "nada.exe"))
        Assert.Null(Procura_Arquivo("k:\", "tibia.exe"))
    End Sub

    Private Sub LogIn()
        Db.AddUser("t_find_game")
        Ui.LogIn(Ui.StartLogin(), "t_find_game", "segredo")
        Assert.True(Ui.WaitFor(Function() Forms.localiza.Visible))
    End Sub

    <Fact>
    Public Sub LoggingInWithAMissingGameOpensLocalizaWhichFixesTheProfilesOfThatName()
        Directory.CreateDirectory(Path.GetDirectoryName(game))
        File.WriteAllText(game, "")
        LogIn()
        Ui.Run(Sub()
                   Assert.Equal("Tibia", Forms.localiza.Label4.Text)
                   Assert.Equal("C:\Jogos\Tibia\Tibia.exe", Forms.localiza.Label6.Text)
               End Sub)
        Assert.StartsWith("O jogo foi corrigido com sucesso!", Ui.Answer(DialogResult.No, 60))
        ' Both Tibia profiles now point at the found file. Outro keeps its path even though its
        ' file is missing too.
        Assert.Equal({game, "C:\Outro\Outro.exe", game}, {PathOf("00000000"), PathOf("00000001"), PathOf("00000002")})
        Assert.True(Ui.WaitFor(Function() Not Forms.localiza.Visible AndAlso Forms.principal.Visible))
    End Sub

    <Fact>
    Public Sub AGameFoundNowhereIsSaidSo()
        ' No game file is written in this test, so the search finds nothing and the first
        ' profile's path stays as it was.
        LogIn()
        Assert.Equal("O jogo não foi encontrado! Tem certeza que instalou?", Ui.Answer(seconds:=60))
        Assert.Equal("C:\Jogos\Tibia\Tibia.exe", PathOf("00000000"))
        Assert.True(Ui.WaitFor(Function() Not Forms.localiza.Visible AndAlso Forms.principal.Visible))
    End Sub
End Class
