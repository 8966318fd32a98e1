''' <summary>
''' Holds one Boolean flag per update number, and each flag stays False until assigned.
''' </summary>
Public Structure IE10_Pre_Requests
    Dim UPDATE_2786081 As Boolean
    Dim UPDATE_2729094 As Boolean
    Dim UPDATE_2731771 As Boolean
    Dim UPDATE_2533623 As Boolean
    Dim UPDATE_2639308 As Boolean
    Dim UPDATE_2670838 As Boolean
End Structure
