''' <summary>
''' Pairs a String field named Text with a Long field named Anz.
''' </summary>
Public Structure BRITENIX_TYPE
    Dim Text As String
    Dim Anz As Long
End Structure
