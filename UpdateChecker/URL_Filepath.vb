''' <summary>
''' Groups a URL with a target file path and name, display texts, a thread number and two Boolean
''' flags.
''' </summary>
Public Structure URL_Filepath
    Public URL As String
    Public FilePath As String
    Public FileName As String
    Public InfoText As String
    Public Result As Boolean
    Public wait_for_close_pressed As Boolean
    Public thread_number As Int32
    Public Name_to_show As String
End Structure
