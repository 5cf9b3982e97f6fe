Imports System.Runtime.InteropServices

Public Class WindowInfo

    <DllImport("user32.dll", EntryPoint:="GetForegroundWindow", CharSet:=CharSet.Auto)> _
    Private Shared Function GetForegroundWindow() As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="GetWindowThreadProcessId", CharSet:=CharSet.Auto)> _
    Private Shared Function GetWindowThreadProcessId(hWnd As IntPtr, <Out()> ByRef lpdwProcessId As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="GetWindowText", CharSet:=CharSet.Auto)> _
    Public Shared Function GetWindowText(hwnd As IntPtr, lpString As System.Text.StringBuilder, cch As Integer) As Integer
    End Function

    Public Shared Function GetProcessId(hwnd As IntPtr) As Integer
        Dim processId As Integer
        GetWindowThreadProcessId(hwnd, processId)
        Return processId
    End Function

    Public Shared Function GetForegroundHandle() As IntPtr
        Return GetForegroundWindow()
    End Function

    Public Shared Function GetForegroundWindowTitle() As String
        Try

            Dim hwnd As IntPtr = GetForegroundHandle()
            If hwnd.Equals(System.IntPtr.Zero) Then Return ""

            ' Allocate the string buffer first
            Dim title As New System.Text.StringBuilder(100)
            Dim length As Integer = GetWindowText(hwnd, title, title.Capacity)
            If length > 0 AndAlso length <= title.Capacity Then
                Return title.ToString().Replace(EncodedStringTable.cj, "")
            Else
                Return EncodedStringTable.ch
            End If
        Catch
            Return ""
        End Try

    End Function
End Class
