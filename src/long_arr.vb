Public Module long_arr
 ''' <summary>
 ''' Module-level, so one shared value for the whole program; starts at zero.
 ''' </summary>
 Public l_a As Integer = 0

End Module
