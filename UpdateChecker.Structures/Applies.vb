''' <summary>
''' Holds an Integer foundation field, an Integer count field and a Long array of KB numbers.
''' </summary>
Public Structure Applies
    Dim foundation As Integer
    Dim Number_off_Appies As Integer
    Dim KBNumbers() As Long
End Structure
