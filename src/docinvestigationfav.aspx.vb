Imports System.Data
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.Services

Partial Class EMR_DocInvestigationFav
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, so the two client scripts below are registered on postbacks too,
    ''' while the doctor lookup and the empty grid happen only on the first load. Whatever
    ''' GenFunction.CheckSession does runs before any of that.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim aGenFun As New GenFunction

        aGenFun.CheckSession()

        RunScript("ShowSecDescription();", False)
        RunScript("Selection();", False)

        If Not IsPostBack Then
            ' An empty DataTable has no rows, so binding it makes the grid render without data
            ' until the user searches.
            Dim dtb As New DataTable

            If Not IsPostBack Then
                ' The doctor code is taken from the session into a hidden field, and every later
                ' handler reads it from that field rather than from the session.
                hidDoctor.Value = Session("DoCode")

                Dim aDocBll As New DoctorBLL
                Dim aDocDto As DoctorDto
                Dim aCri As Criteria

                aCri = New Criteria
                aCri.Add("DoCode", "=", Session("DoCode"), "")
                ' Only the first DoctorDto matching DoCode is used; if none match, txtDoctor keeps
                ' its markup value.
                aDocDto = aDocBll.Retrieve(aCri).ElementAtOrDefault(0)
                If aDocDto IsNot Nothing Then
                    ' ProperCase capitalises each word, for example "ABC DEF" becomes "Abc Def".
                    txtDoctor.Value = StrConv(aDocDto.DocName, VbStrConv.ProperCase)
                End If

                grdProcedure.DataSource = dtb
                grdProcedure.DataBind()
            End If
        End If
    End Sub

    ''' <summary>
    ''' With addScriptTag True the script is wrapped in a jQuery document-ready callback; with False
    ''' it is registered as given.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' The key is a second-resolution timestamp plus a random number. ScriptManager registers
        ' only one block per type and key, so the random part keeps two scripts from the same
        ' request from sharing a key and being dropped.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub btnViewFavourites_Click(sender As Object, e As EventArgs) Handles btnViewFavourites.ServerClick
        Dim dtb As New DataTable

        ' Resets to the first page so a new result set never opens on a page index left over from
        ' earlier paging.
        grdProcedure.PageIndex = 0

        ' Or evaluates both sides. An empty visible name or an empty hidden code is enough to
        ' clear the grid and warn. The warning wording follows hidtype, and any other hidtype
        ' value shows no message.
        If txtDoctor.Value = "" Or hidDoctor.Value = "" Then
            grdProcedure.DataSource = dtb
            grdProcedure.DataBind()
            txtDoctor.Focus()

            If hidtype.Value.Trim = "Doctor" Then
                RunScript("ShowError('Warning','Please select a valid doctor');", False)
            ElseIf hidtype.Value.Trim = "Department" Then
                RunScript("ShowError('Warning','Please select a valid department');", False)
            End If

        Else
            ' Clears the text filter so the favourites list is loaded unfiltered.
            txtProcedure.Value = ""

            loadProcedure(True)
        End If

    End Sub

    ''' <summary>
    ''' Loads the grid from InvestigationBLL, choosing the doctor or department query by hidtype. It
    ''' returns False only when an exception was logged and shown, and returns True when hidDoctor
    ''' is empty even though nothing is loaded.
    ''' </summary>
    Private Function loadProcedure(ByVal bFavourite As Boolean) As Boolean
        Dim aInvBll As New InvestigationBLL
        Dim dtb As New DataTable

        ' The Boolean is stored as its string form ("True" or "False"). The paging handler
        ' converts it back so a page change reloads the same kind of list.
        hidFav.Value = bFavourite

        Try
            If hidDoctor.Value <> "" Then
                If hidtype.Value.Trim = "Doctor" Then
                    ' Single quotes in the search text are doubled before the text is passed on.
                    ' For example, "o'brien" becomes "o''brien".
                    dtb = aInvBll.LoadProcedureForFavourite(hidDoctor.Value, radioFilter.SelectedItem.Value, txtProcedure.Value.Replace("'", "''"), bFavourite, rbtnConsultType.SelectedValue, hdnShowSecDesc.Value, hdnProGroup.Value)
                ElseIf hidtype.Value.Trim = "Department" Then
                    dtb = aInvBll.GetProcedureforDeptFavourite(hidDoctor.Value, radioFilter.SelectedItem.Value, txtProcedure.Value.Replace("'", "''"), bFavourite, rbtnConsultType.SelectedValue, hdnShowSecDesc.Value, hdnProGroup.Value)
                End If
                If dtb.Rows.Count > 0 Then
                    ' Val turns the hidden height into a number, and the page size changes only
                    ' when that number exceeds 1. For example, "15" gives 15 rows per page, while
                    ' "" or "abc" gives 0 and keeps the current size.
                    If Val(hidHeight.Value) > 1 Then
                        grdProcedure.PageSize = Val(hidHeight.Value)
                    End If
                    grdProcedure.DataSource = dtb
                    grdProcedure.DataBind()
                Else
                    grdProcedure.DataSource = dtb
                    grdProcedure.DataBind()
                End If
            End If
            Return True
        Catch ex As Exception
            Dim aGenFun As New GenFunction

            aGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Load Procedure.');", False)
            Return False
        End Try

    End Function

    Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.ServerClick
        Dim dtb As New DataTable

        ' Same validation as the favourites button, but the current procedure text filter is kept
        ' and the full list (bFavourite False) is loaded.
        grdProcedure.PageIndex = 0

        If txtDoctor.Value = "" Or hidDoctor.Value = "" Then
            grdProcedure.DataSource = dtb
            grdProcedure.DataBind()
            txtDoctor.Focus()

            If hidtype.Value.Trim = "Doctor" Then
                RunScript("ShowError('Warning','Please select a valid doctor');", False)
            ElseIf hidtype.Value.Trim = "Department" Then
                RunScript("ShowError('Warning','Please select a valid department');", False)
            End If
        Else
            loadProcedure(False)
        End If

    End Sub

    Protected Sub grdProcedure_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdProcedure.PageIndexChanging
        ' Checkbox and field edits on the current page are saved before moving, because
        ' SaveFavourite reads only the rows currently in the grid. If the save fails, the page
        ' index stays unchanged.
        If SaveFavourite() = True Then
            grdProcedure.PageIndex = e.NewPageIndex
            loadProcedure(hidFav.Value)
        End If
    End Sub

    Protected Sub grdProcedure_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles grdProcedure.RowDataBound

    End Sub

    Protected Sub btSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.Click
        If txtDoctor.Value = "" Or hidDoctor.Value = "" Then
            If hidtype.Value.Trim = "Doctor" Then
                RunScript("ShowError('Warning','Please select a valid doctor');", False)
            ElseIf hidtype.Value.Trim = "Department" Then
                RunScript("ShowError('Warning','Please select a valid department');", False)
            End If
        Else
            ' Saving is attempted only when the grid shows rows. After a successful save the
            ' filter is cleared and the full list is reloaded, not the favourites view.
            If grdProcedure.Rows.Count > 0 Then
                If SaveFavourite() = True Then
                    RunScript("ShowSuccess();", False)
                    txtProcedure.Value = ""

                    loadProcedure(False)
                Else
                    RunScript("ShowError('Error','Items Cannot be Saved.');", False)
                End If
            Else
                RunScript("ShowError('Warning','No data to save.');", False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one InverstigationFavouriteDTO per row of the grid's current page, so rows on other
    ''' pages are not included. The whole list goes to the doctor or department save according to
    ''' hidtype. Any exception, including a row missing one of the named controls, is logged and
    ''' shown, and the function returns False.
    ''' </summary>
    Function SaveFavourite() As Boolean
        Try
            Dim aDoctorFavList As New List(Of InverstigationFavouriteDTO)
            Dim aFavouriteDto As InverstigationFavouriteDTO
            Dim aInvBll As New InvestigationBLL
            Dim aDefaultChk As HtmlInputCheckBox
            Dim aChk As HtmlInputCheckBox


            With grdProcedure
                For i As Integer = 0 To grdProcedure.Rows.Count - 1
                    aFavouriteDto = New InverstigationFavouriteDTO
                    ' Every row template must contain the controls looked up by these IDs, because
                    ' CType on Nothing leaves a null that fails on the next member access.
                    aChk = CType(.Rows(i).FindControl("chkMark"), HtmlInputCheckBox)

                    aFavouriteDto.Favourite = aChk.Checked
                    aFavouriteDto.DocCode = hidDoctor.Value.Trim
                    aFavouriteDto.ProcCode = CType(.Rows(i).FindControl("hidProcedureCode"), HtmlInputHidden).Value.Trim
                    aFavouriteDto.ClinicalProCode = CType(.Rows(i).FindControl("ddlProcedureType"), DropDownList).SelectedValue.Trim
                    aFavouriteDto.NickName = CType(.Rows(i).FindControl("txtProcNickName"), HtmlInputControl).Value.Trim
                    ' A blank sort order leaves SortOrder at its DTO default. Otherwise Val reads
                    ' leading digits, so "3" gives 3, "12x" gives 12 and "x" gives 0.
                    If CType(.Rows(i).FindControl("txtSortOrder"), HtmlInputControl).Value.Trim <> "" Then
                        aFavouriteDto.SortOrder = Val(CType(.Rows(i).FindControl("txtSortOrder"), HtmlInputControl).Value.Trim)
                    End If

                    aDefaultChk = CType(.Rows(i).FindControl("chkDefault"), HtmlInputCheckBox)

                    aFavouriteDto.DefaultValue = aDefaultChk.Checked

                    aDoctorFavList.Add(aFavouriteDto)
                Next
            End With

            If hidtype.Value.Trim = "Doctor" Then
                aInvBll.SaveFavourite(aDoctorFavList, rbtnConsultType.SelectedValue)
            ElseIf hidtype.Value.Trim = "Department" Then
                aInvBll.SaveDepartFavourite(aDoctorFavList, rbtnConsultType.SelectedValue)
            End If

            Return True
        Catch ex As Exception
            Dim aGenFun As New GenFunction

            aGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Save Investigation Favourites.');", False)
            Return False
        End Try

    End Function

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.ServerClick
        Dim dtb As New DataTable

        ' Binding an empty table clears the grid. The procedure text and the procedure group
        ' filter, both visible and hidden, are also reset.
        grdProcedure.DataSource = dtb
        grdProcedure.DataBind()

        txtProcedure.Value = ""

        txtProGroup.Value = ""
        hdnProGroup.Value = ""
    End Sub

    ''' <summary>
    ''' Computes billed-procedure counts for the selected doctor and date range and writes them into
    ''' the four labels. Client scripts redraw the date pickers after each outcome.
    ''' </summary>
    Protected Sub btnshowfavlst_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnshowfavlst.ServerClick
        Dim aInvBll As New InvestigationBLL
        Dim aGenFun As New GenFunction
        Dim dtb As New DataTable
        Dim fromdate, todate As Date
        If hidDoctor.Value = "" Then
            RunScript("ShowError('Warning','Please select a valid doctor');", False)
            RunScript("DrawDatePicker();", True)
            RunScript("$('#divOverlayFav').hide();", True)
            RunScript("$('#divBillmapping').hide();", True)
        Else
            RunScript("ShowBillCount();", True)
            ' When the from date is blank, fromdate keeps its default Date value, the earliest
            ' possible date, so the range starts unbounded. A blank to date becomes today.
            If txtfromDate.Value.Trim.Length > 0 Then
                aGenFun.ConvertToDate(txtfromDate.Value, fromdate, "dd/MM/yyyy")
            End If
            If txttoDate.Value.Trim.Length > 0 Then
                aGenFun.ConvertToDate(txttoDate.Value, todate, "dd/MM/yyyy")
            Else
                todate = Date.Today
            End If

            ' Both text boxes are reset to today's date when the range is reversed, and no query
            ' runs.
            If fromdate > todate Then
                RunScript("ShowError('Error','From date should be less than or equal to To date');", False)
                RunScript("DrawDatePicker();", True)
                txttoDate.Value = Date.Now.ToString("dd/MM/yyyy")
                txtfromDate.Value = Date.Now.ToString("dd/MM/yyyy")
            Else
                dtb = aInvBll.GetBilledProceFavList(fromdate, todate, hidDoctor.Value, chkincludemedfav.Checked, DdlHospital.SelectedValue, "")
                If dtb.Rows.Count > 0 Then
                    ' Only the first row is read. A DBNull count is shown as "0", and if no rows
                    ' come back the labels keep their previous text.
                    If Not (IsDBNull(dtb.Rows(0).Item("BILLEDCOUNT"))) Then
                        lblmedifavcount.InnerText = dtb.Rows(0).Item("BILLEDCOUNT")
                    Else
                        lblmedifavcount.InnerText = "0"
                    End If
                    If Not (IsDBNull(dtb.Rows(0).Item("OPCOUNT"))) Then
                        lblopcount.InnerText = dtb.Rows(0).Item("OPCOUNT")
                    Else
                        lblopcount.InnerText = "0"
                    End If
                    If Not (IsDBNull(dtb.Rows(0).Item("IPCOUNT"))) Then
                        lblipcount.InnerText = dtb.Rows(0).Item("IPCOUNT")
                    Else
                        lblipcount.InnerText = "0"
                    End If
                    If Not (IsDBNull(dtb.Rows(0).Item("TotalCount"))) Then
                        lblmedifavprevcount.InnerText = dtb.Rows(0).Item("TotalCount")
                    Else
                        lblmedifavprevcount.InnerText = "0"
                    End If
                End If
                RunScript("DrawDatePicker();", True)
            End If
        End If
    End Sub

    Protected Sub btnsave_ServerClick(sender As Object, e As EventArgs) Handles btnsave.ServerClick
        If hidDoctor.Value = "" Then
            RunScript("ShowError('Warning','Please select a valid doctor');", False)
            RunScript("DrawDatePicker();", True)
        Else
            ' BilledProcFavSave shows its own error script on failure, so a failed save registers
            ' two error messages. The counters are reset to "0" whatever the outcome.
            If BilledProcFavSave() Then
                RunScript("ShowSuccess();", False)
            Else
                RunScript("ShowError('Error','Items cannot be saved.');", False)
            End If
            lblmedifavcount.InnerText = "0"
            lblopcount.InnerText = "0"
            lblipcount.InnerText = "0"
            lblmedifavprevcount.InnerText = "0"
        End If

    End Sub

    ''' <summary>
    ''' Reads its date range from fdate and tdate, not the txtfromDate and txttoDate boxes used for
    ''' counting. A blank to date again means today.
    ''' </summary>
    Function BilledProcFavSave() As Boolean
        Try
            Dim aInvBll As New InvestigationBLL
            Dim aGenFun As New GenFunction
            Dim aCriteria As New InvestigationDto
            aCriteria.DoctorCode = hidDoctor.Value
            aCriteria.UserCode = Session("UserCode")
            If fdate.Value.Trim.Length > 0 Then
                aGenFun.ConvertToDate(fdate.Value, aCriteria.FromDate, "dd/MM/yyyy")
            End If
            If tdate.Value.Trim.Length > 0 Then
                aGenFun.ConvertToDate(tdate.Value, aCriteria.ToDate, "dd/MM/yyyy")
            Else
                aCriteria.ToDate = Date.Today
            End If
            aCriteria.ConsultType = rbtnConsultType.SelectedValue

            ' If the session has no HoCode, ToString on Nothing throws. The catch below logs it
            ' and returns False.
            aCriteria.MultiHospitalCode = Session("HoCode").ToString.Trim
            aInvBll.SaveBillWiseProceFav(aCriteria)
            Return True
        Catch ex As Exception
            Dim aGenFun As New GenFunction

            aGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to save investigation favourites.');", False)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' The counters are zeroed before validation so stale figures never show when the mapping panel
    ''' opens. The hospital list is rebuilt on each click, then set to the session's hospital.
    ''' </summary>
    Protected Sub btnbillmapping_ServerClick(sender As Object, e As EventArgs) Handles btnbillmapping.ServerClick
        lblmedifavcount.InnerText = "0"
        lblopcount.InnerText = "0"
        lblipcount.InnerText = "0"
        lblmedifavprevcount.InnerText = "0"
        If hidDoctor.Value = "" Or txtDoctor.Value.Trim = "" Then
            RunScript("ShowError('Warning','Please select a valid doctor');", False)
            RunScript("DrawDatePicker();", True)
        Else
            RunScript("BillWiseProcFavourites();", True)
            LoadHospital()
            DdlHospital.SelectedValue = Session("HoCode").ToString
        End If
    End Sub
    Private Sub LoadHospital()
        Dim aHospbll As New HospitalBLL
        Dim dtb As New Data.DataTable
        Try
            dtb = aHospbll.GetMultiHospital(Session("UserCode"), "")
            ' The list is rebound only when the query returns rows. "ALL" with value "0" is then
            ' inserted at the top. Failures are logged without any message to the user.
            If dtb.Rows.Count > 0 Then
                DdlHospital.DataSource = dtb
                DdlHospital.DataTextField = "MHC_DESC"
                DdlHospital.DataValueField = "MH_CODE"
                DdlHospital.DataBind()
                DdlHospital.Items.Insert(0, New ListItem("ALL", "0"))
            End If
        Catch ex As Exception
            Dim aGenFun As New GenFunction

            aGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' A shared page method that can be called from client script. It reads only paramData, not the
    ''' page's controls. The keys fromdate, todate, clinic, usercode and chkbox must all be present,
    ''' otherwise indexing throws and the method returns Nothing.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetCount(ByVal paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim dtb As New DataTable
        Dim aInvBll As New InvestigationBLL
        Dim Result As New Dictionary(Of String, String)
        Dim aGenFun As New GenFunction
        Dim clinic As String = ""
        Dim fromdate As Date
        Dim todate As Date
        Dim doctorCode As String = ""
        Dim chkbox As Boolean = False

        Try
            ' The date rules match the button handler: a blank from date stays at the earliest
            ' Date value, and a blank to date becomes today.
            If Not String.IsNullOrEmpty(paramData("fromdate").Trim) Then
                aGenFun.ConvertToDate(paramData("fromdate").Trim, fromdate, "dd/MM/yyyy")
            End If
            If Not String.IsNullOrEmpty(paramData("todate").Trim) Then
                aGenFun.ConvertToDate(paramData("todate").Trim, todate, "dd/MM/yyyy")
            Else
                todate = Date.Today
            End If

            clinic = paramData("clinic")
            doctorCode = paramData("usercode")
            ' The string is converted to Boolean. "true" or "false" in any case works, and other
            ' text throws and is caught below.
            chkbox = paramData("chkbox")

            dtb = aInvBll.GetBilledProceFavList(fromdate, todate, doctorCode, chkbox, clinic, "")


            ' With no rows the dictionary comes back empty rather than Nothing. DBNull values
            ' become empty strings here, unlike the "0" used by the server-side handler.
            If dtb.Rows.Count > 0 Then
                Result.Add("BILLEDCOUNT", dtb.Rows(0).Item("BILLEDCOUNT").ToString)
                Result.Add("OPCOUNT", dtb.Rows(0).Item("OPCOUNT").ToString)
                Result.Add("IPCOUNT", dtb.Rows(0).Item("IPCOUNT").ToString)
                Result.Add("TotalCount", dtb.Rows(0).Item("TotalCount").ToString)
            End If

            Return Result
        Catch ex As Exception
            aGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return Nothing
        End Try
    End Function


End Class
