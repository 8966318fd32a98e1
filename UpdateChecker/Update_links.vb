''' <summary>
''' Holds numbered x86, x64 and arm link strings with version text and cab/gz flags.
''' </summary>
Public Structure Update_links
    Public Nr As Long
    Public x86 As String
    Public x64 As String
    Public arm As String
    Public cab As Boolean
    Public gz As Boolean
    Public ver As String
End Structure
