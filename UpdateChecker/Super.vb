''' <summary>
''' Pairs an Int64 number with a Newest string and an Int32 version.
''' </summary>
Public Structure Super
    Public Nr As Int64
    Public Newest As String
    Public Version As Int32
End Structure
