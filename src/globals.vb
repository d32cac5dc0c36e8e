''' <summary>
''' Values shared by the forms: the open pupil list and the results of the current reading check.
''' </summary>
Module globals
    Public connection_to_bd As New OleDb.OleDbConnection
    Public result_skorost As Integer
    Public result_vernie_otveti As String
    Public result_ozenka As String
    Public isxod_massiv As String()
End Module
