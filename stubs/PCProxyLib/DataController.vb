' Stand-in for the redirector's COM library PCProxyLib: only the members that the launcher calls.
' The tables are kept as lines "table<TAB>row" in pcproxy.dat beside this library.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Text

Namespace PCProxyLib

    Public Enum _Tables
        Table0 = 0
        Table11 = 11
    End Enum

    Public Class DataController
        Private Shared ReadOnly seeds As New Random()
        Private seed As Long
        Private initialized As Boolean
        Private ReadOnly store As New Dictionary(Of Integer, List(Of String))

        Public Shared ReadOnly Property StorePath As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "pcproxy.dat")
            End Get
        End Property

        Public Sub New()
            If File.Exists(StorePath) Then
                For Each line As String In File.ReadAllLines(StorePath)
                    Dim tab As Integer = line.IndexOf(vbTab)
                    If tab > 0 Then Rows(CInt(line.Substring(0, tab))).Add(line.Substring(tab + 1))
                Next
            End If
        End Sub

        Friend ReadOnly Property Rows(ByVal table As Integer) As List(Of String)
            Get
                If Not store.ContainsKey(table) Then store(table) = New List(Of String)
                Return store(table)
            End Get
        End Property

        Public Function GetSeed() As Long
            SyncLock seeds
                seed = seeds.Next(1000, Integer.MaxValue)
            End SyncLock
            Return seed
        End Function

        ' The answer is the MD5 of "<(seed mod 1000) * (seed mod 500)>salt" five times over.
        Public Sub Initialize(ByVal answer As String)
            Dim phrase As String = String.Concat(Enumerable.Repeat(((seed Mod 1000) * (seed Mod 500)).ToString() & "salt", 5))
            Dim hash As New StringBuilder
            Using md5 As MD5 = MD5.Create()
                For Each b As Byte In md5.ComputeHash(Encoding.UTF8.GetBytes(phrase))
                    hash.Append(b.ToString("x2"))
                Next
            End Using
            If seed = 0 OrElse answer <> hash.ToString() Then
                Throw New UnauthorizedAccessException("The answer does not fit the seed.")
            End If
            initialized = True
        End Sub

        Public Function GetTable(ByVal table As _Tables) As DataTable
            If Not initialized Then Throw New UnauthorizedAccessException("The controller was not initialized.")
            Return New DataTable(Me, CInt(table))
        End Function

        Public Sub Save()
            Dim lines As New List(Of String)
            For Each table As KeyValuePair(Of Integer, List(Of String)) In store
                For Each row As String In table.Value
                    lines.Add(table.Key & vbTab & row)
                Next
            Next
            File.WriteAllLines(StorePath, lines)
        End Sub
    End Class

    Public Class DataTable
        Private ReadOnly owner As DataController
        Private ReadOnly table As Integer
        Private cleared As Boolean

        Friend Sub New(ByVal owner As DataController, ByVal table As Integer)
            Me.owner = owner
            Me.table = table
        End Sub

        Public Sub Clear()
            cleared = True
        End Sub

        Public Sub Commit()
            If cleared Then owner.Rows(table).Clear()
            cleared = False
        End Sub
    End Class
End Namespace
