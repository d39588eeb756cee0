' Asks Windows to trim the current process's working set by passing -1 for both limits to
' SetProcessWorkingSetSize, returning nonzero on success.
Imports System

Public Class Reduce_RAM_Memory

    ' Function for Reduce_RAM_Memory
    Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As IntPtr, ByVal dwMaximumWorkingSetSize As IntPtr) As Integer

    Public Shared Function SaveMemory() As Integer
        Return SetProcessWorkingSetSize(Diagnostics.Process.GetCurrentProcess.Handle, New IntPtr(-1), New IntPtr(-1))
    End Function
End Class
