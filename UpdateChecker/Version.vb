''' <summary>
''' Holds four Int32 parts from Major to Revision, each zero until it is set.
''' </summary>
Public Structure Version
    Public Major As Int32
    Public Minor As Int32
    Public Build As Int32
    Public Revision As Int32
End Structure
