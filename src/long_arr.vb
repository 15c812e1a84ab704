''' <summary>
''' Holds max_name_length, a shared integer that starts at zero.
''' </summary>
Public Module long_arr
 Public max_name_length As Integer = 0

End Module
