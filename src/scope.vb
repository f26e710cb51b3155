' Persists per-user strings and colors under one fixed HKEY_CURRENT_USER subtree; each read falls
' back to the caller's default and writes it back, so the value exists afterward. Colors are
' stored as ARGB integers, and a small class exposes a private integer-array copy read-only.
Imports Microsoft.Win32

Module scope
    Private Const RegHKey As String = "HKEY_CURRENT_USER\"
    Private Const SoftwareKey As String = "Software\myScope\"
    ''' <summary>
    ''' Every helper prefixes this full path, so SubKey is relative to Software\myScope.
    ''' </summary>
    Private Const RegKey As String = RegHKey & SoftwareKey

    Public Function ReadRegEntry(ByVal SubKey As String, ByVal VarName As String, ByVal defaultValue As String) As String
        Dim value As String = My.Computer.Registry.GetValue(RegKey & SubKey, VarName, Nothing)
        ' In VB an empty string also equals Nothing, so a stored "" is replaced by the default
        ' just like a missing value.
        If value = Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(SoftwareKey & "\" & SubKey).Close()
            WriteRegEntry(SubKey, VarName, defaultValue)
            Return defaultValue
        End If
        Return value
    End Function
    Public Sub WriteRegEntry(ByVal SubKey As String, ByVal VarName As String, ByVal Value As String)
        My.Computer.Registry.SetValue(RegKey & SubKey, VarName, Value)
    End Sub

    Public Function ReadRegColor(ByVal SubKey As String, ByVal VarName As String, ByVal defaultValue As Color) As Color
        If My.Computer.Registry.GetValue(RegKey & SubKey, VarName, Nothing) = Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(SoftwareKey & SubKey).Close()
            WriteRegColor(SubKey, VarName, defaultValue)
            Return defaultValue
        End If
        ' WriteRegColor stored ToArgb, so opaque red round-trips as -65536 back to the same color.
        Return Color.FromArgb(My.Computer.Registry.GetValue(RegKey & SubKey, VarName, Nothing))
    End Function
    Public Sub WriteRegColor(ByVal SubKey As String, ByVal VarName As String, ByVal Value As Color)
        My.Computer.Registry.SetValue(RegKey & SubKey, VarName, Value.ToArgb)
    End Sub

    Public Class ConstIntegerArray
        Protected Intgr() As Integer
        Public Sub New(ByVal Intgr() As Integer)
            ' Cloning keeps later edits to the caller's array from showing through the indexer.
            Me.Intgr = CType(Intgr.Clone(), Integer())
        End Sub
        Default Public ReadOnly Property Value(ByVal index As Integer) As Integer
            Get
                Return Intgr(index)
            End Get
        End Property
    End Class

End Module
