Imports System.Data.SqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Test data in and out of the test's database, with the values as parameters @p0, @p1, ...</summary>
Public Module Db
    Private Function Command(ByVal con As SqlConnection, ByVal sql As String, ByVal values() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, con)
        For i = 0 To values.Length - 1
            ' A Nothing value is sent as DBNull, because a parameter whose value is Nothing counts
            ' as not supplied, and the command then fails.
            cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

    Public Function Exec(ByVal sql As String, ParamArray values() As Object) As Integer
        ' Each call opens its own connection and closes it with Using before returning.
        Using con As New SqlConnection(LPO_system.dbUtilities.CnString)
            con.Open()
            Return Command(con, sql, values).ExecuteNonQuery()
        End Using
    End Function

    Public Function Table(ByVal sql As String, ParamArray values() As Object) As DataTable
        Dim result As New DataTable
        Using con As New SqlConnection(LPO_system.dbUtilities.CnString)
            ' Fill opens a closed connection itself and closes it again afterwards, which is why
            ' Table, unlike Exec and Scalar, has no Open call.
            Call New SqlDataAdapter(Command(con, sql, values)).Fill(result)
        End Using
        Return result
    End Function

    Public Function Scalar(ByVal sql As String, ParamArray values() As Object) As Object
        Using con As New SqlConnection(LPO_system.dbUtilities.CnString)
            con.Open()
            Return Command(con, sql, values).ExecuteScalar()
        End Using
    End Function
End Module
