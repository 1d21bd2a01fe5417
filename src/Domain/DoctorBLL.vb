Imports Cylaza.Sysatro.CAS.Core
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain
    Public Class DoctorDto
        Public Property DocName As String
    End Class

    Public Class DoctorBLL
        ' The doctors that match the criteria.
        Public Function Retrieve(ByVal aCriteria As Criteria) As List(Of DoctorDto)
            Dim aList As New List(Of DoctorDto)

            ' The command is created with empty SQL because BuildWhere needs the command to attach
            ' its @c0, @c1… parameters. The text is set only afterwards, with the WHERE clause
            ' placed between the table and ORDER BY.
            Using aCon As NpgsqlConnection = OpenConnection(), aCmd As NpgsqlCommand = NewCommand(aCon, "")
                aCmd.CommandText = "SELECT docname FROM doctor" & aCriteria.BuildWhere(aCmd) & " ORDER BY docname"
                ' An empty Criteria adds no WHERE clause, so every doctor is listed, ordered by
                ' name.
                For Each aRow As DataRow In GetDataTable(aCmd).Rows
                    aList.Add(New DoctorDto With {.DocName = aRow("docname")})
                Next
            End Using
            Return aList
        End Function
    End Class
End Namespace
