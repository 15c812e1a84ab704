' Shared state across forms: the Prfl dialog sets result to 2 on OK and 1 on Cancel.
Imports Microsoft.Office.Interop
Public Module Gmem
    Public result As Integer = 0
    ''' <summary>
    ''' Holds the number typed in Prfl; Cancel resets it to 0.
    ''' </summary>
    Public t_pick As Integer
    Public t_search As String
    Public t_add As String = Nothing
    Public count_teaam As Integer = 1
    Public cln_f As Integer
    Public cln_t As Integer
    Public cln_mode As Integer = 2
    Public last_Gmode As Integer
End Module
