Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' The forms' shared access to the database: every statement runs on a new connection made from
''' My.Settings.SQL_CONNECTION_STRINGS, and errors reach the caller.
''' </summary>
Public Module dbUtilities
    Public sqlSTR As String
    ''' <summary>The rows of the last ExecuteSQLQuery; a fresh table each call.</summary>
    Public sqlDT As New DataTable

    Public ReadOnly Property CnString As String
        Get
            Return My.Settings.SQL_CONNECTION_STRINGS
        End Get
    End Property

    ''' <summary>The rows of a query; the values bind as @p0, @p1, ...</summary>
    Public Function FillTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using con As New SqlConnection(CnString)
            Using adapter As New SqlDataAdapter(sql, con)
                For i = 0 To values.Length - 1
                    adapter.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
                Next
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    Public Sub ExecuteSQLQuery(ByVal sql As String)
        sqlDT = FillTable(sql)
    End Sub

    Public Sub FillDataGrid(ByVal sql As String, ByVal grid As DataGridView)
        grid.DataSource = FillTable(sql)
    End Sub

    Public Sub FillDataComboBox(ByVal sql As String, ByVal valueMember As String, ByVal displayMember As String, ByVal combo As ComboBox)
        combo.DataSource = FillTable(sql)
        combo.ValueMember = valueMember
        combo.DisplayMember = displayMember
    End Sub

    ''' <summary>Doubles single quotes, so that text stays inside a quoted SQL literal.</summary>
    Public Function str_repl(ByVal s As String) As String
        Return s.Replace("'", "''")
    End Function

    Public Function ReadFile(ByVal filePath As String) As Byte()
        Return File.ReadAllBytes(filePath)
    End Function
End Module
