' Chooses one query by kind, wraps it so that only labels containing the term are kept (a missing
' term counts as empty), and writes the matching rows as JSON.
Imports System.Web.Script.Serialization
Imports Cylaza.Sysatro.CAS.Domain

' Stand-in for the record system's look-up service, served at ~/Lookup.ashx?kind=Doctor|Department|ProGroup&term=TEXT:
' the doctors, departments or procedure groups whose name holds the text, as JSON [{"label":"NAME","value":"CODE"}].
Public Class Lookup
    Implements IHttpHandler

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim Sql As String = ""
        Dim aList As New List(Of Dictionary(Of String, String))

        Select Case context.Request("kind")
            Case "Doctor" : Sql = "SELECT docname AS label, docode AS value FROM doctor"
            Case "Department" : Sql = "SELECT dept_name AS label, dept_code AS value FROM department"
            Case "ProGroup" : Sql = "SELECT pg_name AS label, pg_code AS value FROM procedure_group"
        End Select
        For Each aRow As DataRow In GetDataTable("SELECT * FROM (" & Sql & ") l WHERE label ILIKE '%' || @term || '%' ORDER BY label", "term", context.Request("term") & "").Rows
            aList.Add(New Dictionary(Of String, String) From {{"label", aRow("label")}, {"value", aRow("value")}})
        Next
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(aList))
    End Sub

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property
End Class
