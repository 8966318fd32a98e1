''' <summary>
''' Pairs a Long KB number with a String name; they default to zero and Nothing.
''' </summary>
Public Structure KB_and_Name
    Dim kb As Long
    Dim name As String
End Structure
