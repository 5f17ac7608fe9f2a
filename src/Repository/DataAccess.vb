Imports System.Data
Imports System.Web
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Repository

    ''' <summary>
    ''' Runs the screens' SQL on the CAS connection string of web.config. Values always go in as
    ''' parameters, named @p0, @p1 ... in the order they are given; Nothing is sent as NULL.
    ''' </summary>
    Public Module DataAccess

        Public Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        Public Function NewCommand(ByVal con As NpgsqlConnection, ByVal tran As NpgsqlTransaction, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con, tran)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using con As NpgsqlConnection = OpenConnection(), cmd As NpgsqlCommand = NewCommand(con, Nothing, sql, values)
                Using adapter As New NpgsqlDataAdapter(cmd)
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' The first column of the first row as text; "" when there is no row or it is NULL.
        ''' </summary>
        Public Function GetText(ByVal sql As String, ByVal ParamArray values() As Object) As String
            Using con As NpgsqlConnection = OpenConnection(), cmd As NpgsqlCommand = NewCommand(con, Nothing, sql, values)
                Return Convert.ToString(cmd.ExecuteScalar())
            End Using
        End Function

        ''' <summary>
        ''' The hospital of the signed-in session, for lookups whose callers pass none.
        ''' </summary>
        Public Function CurrentHospital() As String
            Return Convert.ToString(HttpContext.Current.Session("HoCode"))
        End Function

    End Module

End Namespace
