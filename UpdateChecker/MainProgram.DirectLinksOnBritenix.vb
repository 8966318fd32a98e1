Partial Module MainProgram

    ''' <summary>
    ''' Takes no arguments and has an empty body, so calling it does nothing.
    ''' </summary>
    Public Sub Get_Direct_Links_big_on_BRITENIX()
    End Sub

End Module
