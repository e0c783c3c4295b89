Imports Microsoft.Win32

Public Class principal

    ' login fills Label11 and gold only after principal.Show() returns, so they are handed on after that.
    Private Sub principal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BeginInvoke(New MethodInvoker(AddressOf principal_Filled))
    End Sub

    Private Sub principal_Filled()
        Label15.Text = Label11.Text
        Label32.Text = gold

        ' The first proxifier profile whose game file is missing goes to localiza.
        For m1 As Integer = 0 To 59
            Dim rKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Bert's Software\widecap\Programs\" & m1.ToString("D8"))
            If rKey IsNot Nothing AndAlso Not System.IO.File.Exists(CStr(rKey.GetValue("Path"))) Then
                localiza.Label4.Text = CStr(rKey.GetValue("ProfileName"))
                localiza.Label6.Text = CStr(rKey.GetValue("Path"))
                localiza.Show()
                Exit For
            End If
        Next
    End Sub
End Class
