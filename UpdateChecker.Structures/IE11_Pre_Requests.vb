''' <summary>
''' Holds one Boolean flag per update number: the six from IE10_Pre_Requests plus 2882822, 2888049
''' and 2834140.
''' </summary>
Public Structure IE11_Pre_Requests
    Dim UPDATE_2882822 As Boolean
    Dim UPDATE_2888049 As Boolean
    Dim UPDATE_2786081 As Boolean
    Dim UPDATE_2729094 As Boolean
    Dim UPDATE_2731771 As Boolean
    Dim UPDATE_2533623 As Boolean
    Dim UPDATE_2639308 As Boolean
    Dim UPDATE_2670838 As Boolean
    Dim UPDATE_2834140 As Boolean
End Structure
