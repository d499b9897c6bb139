Imports System.Runtime.InteropServices

''' <summary>
''' Windows API calls; each is called only when the program runs on Windows.
''' </summary>
Public NotInheritable Class API

    <DllImport("kernel32.dll")>
    Public Shared Function SetProcessWorkingSetSize(ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As Integer, ByVal dwMaximumWorkingSetSize As Integer) As Integer
    End Function

End Class
