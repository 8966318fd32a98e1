''' <summary>
''' Holds short and long codes, a long name, x86/x64 flags, four hide flags, and IE10/IE11 parent
''' String arrays.
''' </summary>
Public Structure Language_type
    Dim ShortL As String
    Dim LongL As String
    Dim is_x86 As Boolean
    Dim is_x64 As Boolean
    Dim LongName As String
    Dim do_not_show_IE9 As Boolean
    Dim do_not_show_IE10 As Boolean
    Dim do_not_show_IE11 As Boolean
    Dim do_not_show As Boolean
    Dim IE10_Parent() As String
    Dim IE11_Parent() As String

End Structure
