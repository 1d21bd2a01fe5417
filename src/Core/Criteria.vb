Namespace Cylaza.Sysatro.CAS.Core
    ' The conditions of a query: each one a field, an operator and a value, joined by a conjunction (AND, OR; empty for the first).
    Public Class Criteria
        Private ReadOnly aConditions As New List(Of Object())

        Public Sub Add(ByVal Field As String, ByVal [Operator] As String, ByVal Value As Object, ByVal Conjunction As String)
            aConditions.Add(New Object() {Field, [Operator], Value, Conjunction})
        End Sub

        ' The WHERE clause of the conditions, their values bound to the command as parameters (Nothing as NULL).
        Public Function BuildWhere(ByVal aCmd As IDbCommand) As String
            Dim sWhere As String = ""

            For i As Integer = 0 To aConditions.Count - 1
                Dim aParam As IDbDataParameter = aCmd.CreateParameter()

                aParam.ParameterName = "c" & i
                aParam.Value = If(aConditions(i)(2), DBNull.Value)
                aCmd.Parameters.Add(aParam)
                sWhere &= " " & aConditions(i)(3) & " " & aConditions(i)(0) & " " & aConditions(i)(1) & " @c" & i
            Next
            Return If(sWhere = "", "", " WHERE" & sWhere)
        End Function
    End Class
End Namespace
