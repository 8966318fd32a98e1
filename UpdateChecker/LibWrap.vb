Imports System.Runtime.InteropServices

''' <summary>
''' The OSVERSIONINFOEX structure that kernel32 GetVersionEx fills.
''' </summary>
<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
Public Structure OSVersionInfoEX
    ''' <summary>
    ''' Must be set to Marshal.SizeOf of this structure before GetVersionEx2 is called, because the
    ''' function reads it to tell which layout it was given.
    ''' </summary>
    Public OSVersionInfoSize As Integer
    Public MajorVersion As Integer
    Public MinorVersion As Integer
    Public BuildNumber As Integer
    Public PlatformId As Integer
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128)> Public CSDVersion As String
    Public ServicePackMajor As Short
    Public ServicePackMinor As Short
    Public SuiteMask As Short
    Public ProductType As Byte
    Public Reserved As Byte
End Structure

Public Class LibWrap
    ''' <summary>
    ''' ByRef passes the structure in and out. A False result means the call failed and the fields
    ''' cannot be relied on.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetVersionExW", CharSet:=CharSet.Unicode)>
    Public Shared Function GetVersionEx2(ByRef osvi As OSVersionInfoEX) As Boolean
    End Function
End Class
