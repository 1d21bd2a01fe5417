Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain
    ' Connections to the PostgreSQL database named by the CAS connection string, and commands with their values bound as parameters.
    Friend Module DBHelper

        ''' <summary>
        ''' Opens a new connection on each call. The caller owns it and must dispose it, as the
        ''' Using blocks here and in the BLL classes do. If the "CAS" entry is missing,
        ''' ConnectionStrings returns Nothing and reading ConnectionString fails before any open.
        ''' </summary>
        Function OpenConnection() As NpgsqlConnection
            Dim aCon As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)

            aCon.Open()
            Return aCon
        End Function

        ' NameValues holds each parameter's name followed by its value.
        Function NewCommand(ByVal aCon As NpgsqlConnection, ByVal Sql As String, ByVal ParamArray NameValues() As Object) As NpgsqlCommand
            Dim aCmd As New NpgsqlCommand(Sql, aCon)

            ' Walks the arguments two at a time as name/value pairs, so an odd count makes
            ' NameValues(i + 1) throw IndexOutOfRangeException. Names are written without the @,
            ' e.g. "user" for @user in the SQL.
            For i As Integer = 0 To NameValues.Length - 1 Step 2
                aCmd.Parameters.AddWithValue(NameValues(i), NameValues(i + 1))
            Next
            Return aCmd
        End Function

        ''' <summary>
        ''' Loads every row the command returns. Column lookups in a DataTable fall back to ignoring
        ''' case, which is why callers can read the lower-case PostgreSQL columns as "pd_Code" or
        ''' "DPC_FAVNAME".
        ''' </summary>
        Function GetDataTable(ByVal aCmd As NpgsqlCommand) As DataTable
            Dim dtb As New DataTable

            Using aAdapter As New NpgsqlDataAdapter(aCmd)
                aAdapter.Fill(dtb)
            End Using
            Return dtb
        End Function

        ''' <summary>
        ''' The connection and command are disposed on return, but the DataTable is already filled,
        ''' so it stays usable afterwards.
        ''' </summary>
        Function GetDataTable(ByVal Sql As String, ByVal ParamArray NameValues() As Object) As DataTable
            Using aCon As NpgsqlConnection = OpenConnection(), aCmd As NpgsqlCommand = NewCommand(aCon, Sql, NameValues)
                Return GetDataTable(aCmd)
            End Using
        End Function

    End Module
End Namespace
