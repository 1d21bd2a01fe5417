Imports System.Text
Imports System.Text.RegularExpressions

' One test a job of the page, through the running site (scripts/test starts it with the sample data).
Public Class PageJobTests
    ''' <summary>
    ''' The warning script the page writes when no doctor code is posted.
    ''' </summary>
    Private Const Warning As String = "ShowError('Warning','Please select a valid doctor');"

    <Fact>
    Public Sub Job01_OpenSignedInShowsTheDoctorElseSignIn()
        Dim b As New Browser
        Assert.Contains("<h3>Sign in</h3>", b.Send(HttpMethod.Get, Browser.PagePath))

        ' The sign-in post is redirected to the page, which fills the doctor name and code from
        ' the session.
        b = Browser.SignIn("D001")
        Assert.Contains("Investigation Favourite", b.Html)
        Assert.Equal("John Smith", b.Fields()("txtDoctor"))
        Assert.Equal("D001", b.Fields()("hidDoctor"))
        ' The grid stays empty until a search or view is posted.
        Assert.Empty(b.Rows())

        Assert.Equal("", Browser.SignIn("").Fields()("txtDoctor"))
    End Sub

    <Fact>
    Public Sub Job02_SearchShowsProceduresWithTheirTicks()
        ' PostBack resends every field the page rendered, plus these overrides. D001's favourite
        ' CBC comes first, ticked with rank 1; the other matches follow with empty name and rank.
        Dim b = Browser.SignIn("D001").PostBack("btnSearch", "radioFilter", "LAB", "txtProcedure", "blood")
        Assert.Equal({"Complete Blood Count|CBC|LAB|1|Y", "Blood Culture||LAB||N", "Blood Sugar Fasting||LAB||N"}, b.Rows())

        ' Posting an empty hidDoctor gives the warning and an empty grid.
        b.PostBack("btnSearch", "hidDoctor", "")
        Assert.Contains(Warning, b.Html)
        Assert.Empty(b.Rows())
    End Sub

    <Fact>
    Public Sub Job03_ViewFavouritesOfEachConsultType()
        ' These rows match D001's OP favourites in InvestigationBLLTests (LAB001, RAD001). Posting
        ' rbtnConsultType "I" switches to the IP list.
        Dim b = Browser.SignIn("D001").PostBack("btnViewFavourites")
        Assert.Equal({"Complete Blood Count|CBC|LAB|1|Y", "Chest X-Ray|CXR|RADIOLOGY|2|Y"}, b.Rows())

        b.PostBack("btnViewFavourites", "rbtnConsultType", "I")
        Assert.Equal({"Blood Sugar Fasting|FBS|LAB|1|Y"}, b.Rows())
    End Sub

    <Fact>
    Public Sub Job04_PagingSavesTheTicksOfThePageShown()
        Dim b = Browser.SignIn("D004").PostBack("btnSearch", "radioFilter", "LAB")
        ' The first page shows 10 rows.
        Assert.Equal(10, b.Rows().Count)

        ' "Page$2" posted as the grid's event argument is a pager click. RowOf reads the HTML
        ' still showing page 1, so the tick lands on LAB004's row there.
        b.PostBack("grdProcedure", "__EVENTARGUMENT", "Page$2", b.RowOf("LAB004") & "chkMark", "on")
        Assert.Equal({"Urine Routine||LAB||N", "Vitamin D||LAB||N"}, b.Rows())

        ' The favourites view shows LAB004 ticked, so paging stored the ticks of the page that was
        ' shown before moving on.
        b.PostBack("btnViewFavourites")
        Assert.Equal({"Liver Function Test||LAB||Y"}, b.Rows())
    End Sub

    <Fact>
    Public Sub Job05_SaveStoresTickedRowsAndDropsUnticked()
        ' Saving with an empty grid gives the "No data to save." warning.
        Dim b = Browser.SignIn("D002").PostBack("btSave")
        Assert.Contains("ShowError('Warning','No data to save.');", b.Html)

        b.PostBack("btnSearch", "txtProcedure", "blood")
        ' Both rows are ticked. LAB001 keeps an empty nickname but gets type OTHERS, and the sort
        ' orders 1 and 2 decide the later view order.
        b.PostBack("btSave", b.RowOf("LAB012") & "chkMark", "on", b.RowOf("LAB012") & "txtProcNickName", "BC", b.RowOf("LAB012") & "txtSortOrder", "2",
                   b.RowOf("LAB001") & "chkMark", "on", b.RowOf("LAB001") & "ddlProcedureType", "OTHERS", b.RowOf("LAB001") & "txtSortOrder", "1")
        Assert.Contains("ShowSuccess();", b.Html)
        b.PostBack("btnViewFavourites")
        Assert.Equal({"Complete Blood Count||OTHERS|1|Y", "Blood Culture|BC|LAB|2|Y"}, b.Rows())

        ' Nothing removes chkMark from the post, as an unticked box would, so the save deletes
        ' LAB012. LAB001 stays ticked from the rendered HTML and is stored again unchanged.
        b.PostBack("btSave", b.RowOf("LAB012") & "chkMark", Nothing)
        b.PostBack("btnViewFavourites")
        Assert.Equal({"Complete Blood Count||OTHERS|1|Y"}, b.Rows())
    End Sub

    <Fact>
    Public Sub Job06_ClearEmptiesTheGridAndTheFilters()
        ' hdnProGroup carries the group code that the lookup script would set; with text "x" only
        ' one procedure of group G02 matches.
        Dim b = Browser.SignIn("D001").PostBack("btnSearch", "txtProcedure", "x", "txtProGroup", "Imaging", "hdnProGroup", "G02")
        Assert.Equal(1, b.Rows().Count)

        ' Cancel empties the grid and all three filter fields.
        b.PostBack("btnCancel")
        Assert.Empty(b.Rows())
        Assert.Equal({"", "", ""}, {b.Fields()("txtProcedure"), b.Fields()("txtProGroup"), b.Fields()("hdnProGroup")})
    End Sub

    <Fact>
    Public Sub Job07_DepartmentFavouritesAreTheirOwnList()
        ' PostBack always sets hidtype to Doctor, so a department test must override it on every
        ' post.
        Dim b = Browser.SignIn("D001").PostBack("btnViewFavourites", "hidtype", "Department", "txtDoctor", "Cardiology", "hidDoctor", "DEP01")
        Assert.Equal({"ECG|ECG|PROCEDURE|1|Y"}, b.Rows())

        ' An empty department code gives the department-worded warning.
        b.PostBack("btnSearch", "hidtype", "Department", "txtDoctor", "", "hidDoctor", "")
        Assert.Contains("ShowError('Warning','Please select a valid department');", b.Html)

        b.PostBack("btnSearch", "hidtype", "Department", "txtDoctor", "General Medicine", "hidDoctor", "DEP02", "radioFilter", "PROCEDURE")
        b.PostBack("btSave", "hidtype", "Department", b.RowOf("PRC002") & "chkMark", "on")
        b.PostBack("btnViewFavourites", "hidtype", "Department")
        Assert.Equal({"Lumbar Puncture||PROCEDURE||Y"}, b.Rows())
        ' The same form with hidtype Doctor shows nothing, so the department save added no doctor
        ' favourites.
        b.PostBack("btnViewFavourites", "hidtype", "Doctor")
        Assert.Empty(b.Rows())
    End Sub

    <Fact>
    Public Sub Job08_CopyFromBillOpensWithTheUsersHospitals()
        ' The bill dialog opens through a script call written into the response.
        Dim b = Browser.SignIn("D001").PostBack("btnbillmapping")
        Assert.Contains("BillWiseProcFavourites();", b.Html)
        Dim sList = Regex.Match(b.Html, "<select name=""DdlHospital"".*?</select>", RegexOptions.Singleline).Value
        ' "ALL" (value 0) comes first, then the user's hospitals by description, with the
        ' session's hospital H01 selected.
        Assert.Equal({"<option value=""0"">ALL", "<option value=""H02"">City Branch", "<option selected=""selected"" value=""H01"">Main Hospital"},
                     Regex.Matches(sList, "<option[^>]*>[^<]*").Cast(Of Match).Select(Function(m) m.Value))

        b.PostBack("btnbillmapping", "hidDoctor", "")
        Assert.Contains(Warning, b.Html)
    End Sub

    <Fact>
    Public Sub Job09_CountBilledProcedures()
        Dim b = Browser.SignIn("D001").PostBack("btnbillmapping")
        ' Dates are given as dd/MM/yyyy. The result matches Counts(False, "H01") in
        ' InvestigationBLLTests.
        b.PostBack("btnshowfavlst", "txtfromDate", "01/11/2026", "txttoDate", "30/11/2026")
        Assert.Contains("ShowBillCount();", b.Html)
        Assert.Equal("2 2 1 4", String.Join(" ", {"lblmedifavcount", "lblopcount", "lblipcount", "lblmedifavprevcount"}.Select(Function(l) Label(b.Html, l))))

        ' Calls the GetCount page method directly as JSON; ASP.NET wraps its result in "d". Here
        ' usercode carries the doctor code.
        Dim sJson = b.Send(HttpMethod.Post, Browser.PagePath & "/GetCount", New StringContent(
            "{""paramData"":{""fromdate"":""01/11/2026"",""todate"":""30/11/2026"",""clinic"":""0"",""usercode"":""D001"",""chkbox"":""true""}}", Encoding.UTF8, "application/json"))
        ' With chkbox true and clinic "0", BILLEDCOUNT equals TotalCount (5), and OP 4 plus IP 2
        ' shows procedures billed under both types.
        Assert.Equal("{""d"":{""BILLEDCOUNT"":""5"",""OPCOUNT"":""4"",""IPCOUNT"":""2"",""TotalCount"":""5""}}", sJson)

        ' A from date after the to date gives the date-order error.
        b.PostBack("btnshowfavlst", "txtfromDate", "02/11/2026", "txttoDate", "01/11/2026")
        Assert.Contains("ShowError('Error','From date should be less than or equal to To date');", b.Html)
    End Sub

    <Fact>
    Public Sub Job10_AddBilledProceduresToFavourites()
        Dim b = Browser.SignIn("D003").PostBack("btnbillmapping")
        ' Saving the copy from the bills reads the fdate and tdate fields, not the fields used for
        ' counting.
        b.PostBack("btnsave", "fdate", "01/11/2026", "tdate", "30/11/2026")
        Assert.Contains("ShowSuccess();", b.Html)

        b.PostBack("btnViewFavourites")
        ' The copied procedures appear as favourites with no name or rank and with each
        ' procedure's own type.
        Assert.Equal({"HbA1c||LAB||Y", "Lumbar Puncture||PROCEDURE||Y"}, b.Rows())
    End Sub

    ''' <summary>
    ''' Reads the text of the element with the given id, up to its first child tag.
    ''' </summary>
    Private Shared Function Label(ByVal Html As String, ByVal Id As String) As String
        Return Regex.Match(Html, "id=""" & Id & """[^>]*>([^<]*)<").Groups(1).Value
    End Function
End Class
