' Holds the connection string, one shared SqlConnection and a user-name field.
Imports System.Data.SqlClient
Module Module1
    Public constr As String = "Data Source=.;Initial Catalog=db1;Integrated Security=True"
    Public con As New SqlConnection(constr)
    Public fusername As String

End Module
