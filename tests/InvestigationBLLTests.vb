Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

' The rules of the favourites and the billed counts, on the sample data that scripts/test loads.
Public Class InvestigationBLLTests
    ''' <summary>
    ''' xUnit builds a new test-class instance for each test. InvestigationBLL holds no state and
    ''' opens its own connection for each call.
    ''' </summary>
    Private ReadOnly aBll As New InvestigationBLL

    ''' <summary>
    ''' Row order is kept, so the assertions below check order as well as membership. "pd_Code"
    ''' matches the lower-case column because the lookup ignores case.
    ''' </summary>
    Private Shared Function Codes(ByVal dtb As DataTable) As String()
        Return dtb.Rows.Cast(Of DataRow).Select(Function(r) r("pd_Code").ToString).ToArray()
    End Function

    <Fact>
    Public Sub FiltersOfTheProcedureList()
        ' Filtering on RADIOLOGY keeps rows whose favourite or default type is RADIOLOGY. The
        ' favourite RAD001 comes first with slno 1, and the non-favourites follow by description.
        Dim dtb = aBll.LoadProcedureForFavourite("D001", "RADIOLOGY", "", False, "O", "N", "")
        Assert.Equal({"RAD001", "RAD002", "RAD003"}, Codes(dtb))
        Assert.Equal({"1", "RAD001", "Chest X-Ray", "Radiograph chest PA view", "CXR", "RADIOLOGY", "2", "Y", "N"},
                     {"SLNO", "pd_Code", "PDC_DESC", "PDC_CPTDESC", "DPC_FAVNAME", "CLINICALPROCCODE", "DR_RANK", "Favourite", "defaultval"}.Select(Function(c) dtb.Rows(0)(c).ToString))
        ' A row with no favourite takes the COALESCE defaults: an empty name, 'N' and rank 0.
        Assert.Equal({"", "RAD002", "N", "0"}, {dtb.Rows(1)("DPC_FAVNAME").ToString, dtb.Rows(1)("pd_Code"), dtb.Rows(1)("Favourite"), dtb.Rows(1)("DR_RANK").ToString})

        ' The doubled quote imitates the page's escaping; LoadProcedure turns it back into one
        ' quote before the ILIKE.
        Assert.Equal({"LAB011"}, Codes(aBll.LoadProcedureForFavourite("D001", "ALL", "crohn''s", False, "O", "N", "")))
        ' With ShowSecDesc "Y" the text is matched against pdc_cptdesc, and with "N" against
        ' pdc_desc, so the same word "panel" finds different procedures.
        Assert.Equal({"LAB003", "LAB004", "LAB005"}, Codes(aBll.LoadProcedureForFavourite("D001", "ALL", "panel", False, "O", "Y", "")))
        Assert.Equal({"LAB011"}, Codes(aBll.LoadProcedureForFavourite("D001", "ALL", "panel", False, "O", "N", "")))
        Assert.Equal({"RAD001", "RAD002", "RAD003"}, Codes(aBll.LoadProcedureForFavourite("D001", "ALL", "", False, "O", "N", "G02")))
        Assert.Equal({"GEN001"}, Codes(aBll.LoadProcedureForFavourite("D001", "ALL", "wound", False, "O", "N", "")))
    End Sub

    <Fact>
    Public Sub FavouritesOnlyByOwnerAndConsultType()
        ' With FavouriteOnly set, the list is split by consult type: OP favourites give two codes
        ' and IP favourites give one.
        Assert.Equal({"LAB001", "RAD001"}, Codes(aBll.LoadProcedureForFavourite("D001", "ALL", "", True, "O", "N", "")))
        Assert.Equal({"LAB002"}, Codes(aBll.LoadProcedureForFavourite("D001", "ALL", "", True, "I", "N", "")))
        Assert.Equal({"PRC001"}, Codes(aBll.GetProcedureforDeptFavourite("DEP01", "ALL", "", True, "O", "N", "")))
        ' DEP01 has favourites only as a department (owner type P), so the doctor query with the
        ' same code finds none.
        Assert.Empty(Codes(aBll.LoadProcedureForFavourite("DEP01", "ALL", "", True, "O", "N", "")))
    End Sub

    <Fact>
    Public Sub SaveStoresTickedAndDropsUntickedForItsOwnerOnly()
        Dim Fav = Function(Code As String, Ticked As Boolean, Name As String, Rank As Integer) New InverstigationFavouriteDTO With {
            .DocCode = "T01", .ProcCode = Code, .Favourite = Ticked, .NickName = Name, .SortOrder = Rank, .ClinicalProCode = "LAB", .DefaultValue = False}

        ' First save: inserts LAB003 with rank 2 and LAB006, both for doctor T01 under OP.
        aBll.SaveFavourite(New List(Of InverstigationFavouriteDTO) From {Fav("LAB003", True, "Lipids", 2), Fav("LAB006", True, "", 1)}, "O")
        ' The same code T01 saved as a department gets a separate row, because owner_type differs.
        aBll.SaveDepartFavourite(New List(Of InverstigationFavouriteDTO) From {Fav("LAB007", True, "", 0)}, "O")
        ' Second save: ON CONFLICT updates LAB003 to "Lipid" with rank 3, and LAB006, now
        ' unticked, is deleted.
        aBll.SaveFavourite(New List(Of InverstigationFavouriteDTO) From {Fav("LAB003", True, "Lipid", 3), Fav("LAB006", False, "", 1)}, "O")

        Dim dtb = aBll.LoadProcedureForFavourite("T01", "ALL", "", True, "O", "N", "")
        Assert.Equal({"LAB003"}, Codes(dtb))
        Assert.Equal({"Lipid", "3"}, {dtb.Rows(0)("DPC_FAVNAME").ToString, dtb.Rows(0)("DR_RANK").ToString})
        ' The department list under T01 still holds LAB007, so the doctor saves touched only owner
        ' type D.
        Assert.Equal({"LAB007"}, Codes(aBll.GetProcedureforDeptFavourite("T01", "ALL", "", True, "O", "N", "")))
        Assert.Empty(Codes(aBll.LoadProcedureForFavourite("T01", "ALL", "", True, "I", "N", "")))
    End Sub

    <Fact>
    Public Sub BilledCountsByFavouritesAndHospital()
        ' Joins the four columns of the single result row in order: billedcount, opcount, ipcount
        ' and totalcount.
        Dim Counts = Function(IncludeFavourite As Boolean, Hospital As String) String.Join(" ",
            aBll.GetBilledProceFavList(#11/1/2026#, #11/30/2026#, "D001", IncludeFavourite, Hospital, "").Rows(0).ItemArray.Select(Function(v) v.ToString))

        ' For H01 without favourites, 2 of the 4 billed procedures remain. Including them gives
        ' billedcount equal to totalcount (4); the OP and IP counts then sum to 5, so one
        ' procedure was billed under both consult types.
        Assert.Equal("2 2 1 4", Counts(False, "H01"))
        Assert.Equal("4 3 2 4", Counts(True, "H01"))
        ' "0" drops the hospital condition, which widens the total to 5.
        Assert.Equal("3 3 1 5", Counts(False, "0"))
        ' An aggregate with no GROUP BY always returns one row, so a hospital with no bills gives
        ' zeros rather than an empty table.
        Assert.Equal("0 0 0 0", Counts(False, "H03"))
    End Sub

    <Fact>
    Public Sub AddFromBillKeepsExistingFavourites()
        ' Seeds an existing IP favourite so the test can check that the copy from the bills leaves
        ' it unchanged.
        aBll.SaveFavourite(New List(Of InverstigationFavouriteDTO) From {New InverstigationFavouriteDTO With {
            .DocCode = "D002", .ProcCode = "RAD003", .Favourite = True, .NickName = "USG", .SortOrder = 4, .ClinicalProCode = "OTHERS"}}, "I")

        aBll.SaveBillWiseProceFav(New InvestigationDto With {.DoctorCode = "D002", .UserCode = "U001", .FromDate = #11/1/2026#, .ToDate = #11/30/2026#, .ConsultType = "I", .MultiHospitalCode = "H01"})

        Dim dtb = aBll.LoadProcedureForFavourite("D002", "ALL", "", True, "I", "N", "")
        Assert.Equal({"RAD003", "LAB007"}, Codes(dtb))
        ' ON CONFLICT DO NOTHING keeps RAD003's "USG" and "OTHERS". The newly added LAB007 takes
        ' its procedure's own type, LAB.
        Assert.Equal({"USG", "OTHERS", "LAB"}, {dtb.Rows(0)("DPC_FAVNAME"), dtb.Rows(0)("CLINICALPROCCODE"), dtb.Rows(1)("CLINICALPROCCODE")})
    End Sub

    <Fact>
    Public Sub ConvertToDateReadsOnlyTheGivenFormat()
        Dim Result As Date
        Assert.True(New GenFunction().ConvertToDate("05/11/2026", Result, "dd/MM/yyyy"))
        Assert.Equal(#11/5/2026#, Result)
        ' TryParseExact sets Result to Date.MinValue when it fails, overwriting the date from the
        ' previous call.
        Assert.False(New GenFunction().ConvertToDate("2026-11-05", Result, "dd/MM/yyyy"))
        Assert.Equal(Date.MinValue, Result)
    End Sub
End Class
