Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain
    ' One row of the favourite grid when it is saved.
    Public Class InverstigationFavouriteDTO
        Public Property Favourite As Boolean
        Public Property DocCode As String
        Public Property ProcCode As String
        Public Property ClinicalProCode As String
        Public Property NickName As String
        Public Property SortOrder As Integer
        Public Property DefaultValue As Boolean
    End Class

    ' What to copy from the bills into a doctor's favourites.
    Public Class InvestigationDto
        Public Property DoctorCode As String
        Public Property UserCode As String
        Public Property FromDate As Date
        Public Property ToDate As Date
        Public Property ConsultType As String
        Public Property MultiHospitalCode As String
    End Class

    ' Favourite investigations, kept for an owner (OwnerType "D": a doctor, "P": a department) and a consult type (O: OP, I: IP).
    Public Class InvestigationBLL
        Private Const DoctorOwner As String = "D"
        Private Const DepartmentOwner As String = "P"

        Public Function LoadProcedureForFavourite(ByVal DocCode As String, ByVal TypeFilter As String, ByVal SearchText As String, ByVal FavouriteOnly As Boolean, ByVal ConsultType As String, ByVal ShowSecDesc As String, ByVal ProGroup As String) As DataTable
            Return LoadProcedure(DoctorOwner, DocCode, TypeFilter, SearchText, FavouriteOnly, ConsultType, ShowSecDesc, ProGroup)
        End Function

        Public Function GetProcedureforDeptFavourite(ByVal DeptCode As String, ByVal TypeFilter As String, ByVal SearchText As String, ByVal FavouriteOnly As Boolean, ByVal ConsultType As String, ByVal ShowSecDesc As String, ByVal ProGroup As String) As DataTable
            Return LoadProcedure(DepartmentOwner, DeptCode, TypeFilter, SearchText, FavouriteOnly, ConsultType, ShowSecDesc, ProGroup)
        End Function

        ' The procedures of a type (ALL for every type) whose description (or secondary description, when ShowSecDesc is Y) holds the text,
        ' in a procedure group when one is given, favourites first; the page doubles the quotes of the text, which is undone here.
        Private Function LoadProcedure(ByVal OwnerType As String, ByVal OwnerCode As String, ByVal TypeFilter As String, ByVal SearchText As String, ByVal FavouriteOnly As Boolean, ByVal ConsultType As String, ByVal ShowSecDesc As String, ByVal ProGroup As String) As DataTable
            Return GetDataTable("SELECT row_number() OVER (ORDER BY f.pd_code IS NULL, NULLIF(f.dr_rank, 0) NULLS LAST, p.pdc_desc) AS slno, p.pd_code, p.pdc_desc, p.pdc_cptdesc," &
                                " COALESCE(f.dpc_favname, '') AS dpc_favname, COALESCE(f.clinicalproccode, p.clinicalproccode) AS clinicalproccode," &
                                " COALESCE(f.dr_rank, 0) AS dr_rank, CASE WHEN f.pd_code IS NULL THEN 'N' ELSE 'Y' END AS favourite, COALESCE(f.defaultval, 'N') AS defaultval" &
                                " FROM procedure p LEFT JOIN investigation_favourite f ON f.pd_code = p.pd_code AND f.owner_type = @otype AND f.owner_code = @owner AND f.consult_type = @ctype" &
                                " WHERE (@filter = 'ALL' OR COALESCE(f.clinicalproccode, p.clinicalproccode) = @filter)" &
                                " AND (CASE WHEN @secdesc = 'Y' THEN COALESCE(p.pdc_cptdesc, '') ELSE p.pdc_desc END) ILIKE '%' || @text || '%'" &
                                " AND (@grp = '' OR p.pg_code = @grp) AND (NOT @favonly OR f.pd_code IS NOT NULL) ORDER BY slno",
                                "otype", OwnerType, "owner", OwnerCode, "ctype", ConsultType, "filter", TypeFilter, "secdesc", ShowSecDesc,
                                "text", SearchText.Replace("''", "'"), "grp", ProGroup, "favonly", FavouriteOnly)
        End Function

        Public Sub SaveFavourite(ByVal aFavList As List(Of InverstigationFavouriteDTO), ByVal ConsultType As String)
            Save(DoctorOwner, aFavList, ConsultType)
        End Sub

        Public Sub SaveDepartFavourite(ByVal aFavList As List(Of InverstigationFavouriteDTO), ByVal ConsultType As String)
            Save(DepartmentOwner, aFavList, ConsultType)
        End Sub

        ' Ticked rows are stored (added or updated), unticked rows are dropped, all in one transaction.
        Private Sub Save(ByVal OwnerType As String, ByVal aFavList As List(Of InverstigationFavouriteDTO), ByVal ConsultType As String)
            Using aCon As NpgsqlConnection = OpenConnection(), aTran As NpgsqlTransaction = aCon.BeginTransaction()
                For Each aFav As InverstigationFavouriteDTO In aFavList
                    Dim Sql As String = "DELETE FROM investigation_favourite WHERE owner_type = @otype AND owner_code = @owner AND consult_type = @ctype AND pd_code = @proc"

                    If aFav.Favourite Then
                        Sql = "INSERT INTO investigation_favourite (owner_type, owner_code, consult_type, pd_code, dpc_favname, clinicalproccode, dr_rank, defaultval)" &
                              " VALUES (@otype, @owner, @ctype, @proc, @name, @type, @rank, @default) ON CONFLICT (owner_type, owner_code, consult_type, pd_code) DO UPDATE" &
                              " SET dpc_favname = EXCLUDED.dpc_favname, clinicalproccode = EXCLUDED.clinicalproccode, dr_rank = EXCLUDED.dr_rank, defaultval = EXCLUDED.defaultval"
                    End If
                    NewCommand(aCon, Sql, "otype", OwnerType, "owner", aFav.DocCode, "ctype", ConsultType, "proc", aFav.ProcCode, "name", aFav.NickName,
                               "type", aFav.ClinicalProCode, "rank", aFav.SortOrder, "default", If(aFav.DefaultValue, "Y", "N")).ExecuteNonQuery()
                Next
                aTran.Commit()
            End Using
        End Sub

        ' One row of counts of the distinct procedures billed under the doctor in the date range at the hospital ("0": all):
        ' BILLEDCOUNT, OPCOUNT and IPCOUNT leave out those already favourite for the consult type they were billed in, unless IncludeFavourite; TotalCount leaves none out.
        Public Function GetBilledProceFavList(ByVal FromDate As Date, ByVal ToDate As Date, ByVal DocCode As String, ByVal IncludeFavourite As Boolean, ByVal HospitalCode As String, ByVal Condition As String) As DataTable
            Return GetDataTable("SELECT COUNT(DISTINCT b.pd_code) FILTER (WHERE @inc OR f.pd_code IS NULL) AS billedcount," &
                                " COUNT(DISTINCT b.pd_code) FILTER (WHERE b.consult_type = 'O' AND (@inc OR f.pd_code IS NULL)) AS opcount," &
                                " COUNT(DISTINCT b.pd_code) FILTER (WHERE b.consult_type = 'I' AND (@inc OR f.pd_code IS NULL)) AS ipcount," &
                                " COUNT(DISTINCT b.pd_code) AS totalcount" &
                                " FROM bill_procedure b LEFT JOIN investigation_favourite f ON f.owner_type = 'D' AND f.owner_code = b.doc_code" &
                                " AND f.consult_type = b.consult_type AND f.pd_code = b.pd_code" &
                                " WHERE b.doc_code = @doc AND b.bill_date BETWEEN @from AND @to AND (@hosp = '0' OR b.mh_code = @hosp)",
                                "inc", IncludeFavourite, "doc", DocCode, "from", FromDate.Date, "to", ToDate.Date, "hosp", HospitalCode)
        End Function

        ' Adds the procedures billed under the doctor in the date range at the hospital to the doctor's favourites of the consult type;
        ' favourites already there stay as they are.
        Public Sub SaveBillWiseProceFav(ByVal aInvestigation As InvestigationDto)
            With aInvestigation
                Using aCon As NpgsqlConnection = OpenConnection()
                    NewCommand(aCon, "INSERT INTO investigation_favourite (owner_type, owner_code, consult_type, pd_code, clinicalproccode)" &
                               " SELECT DISTINCT 'D', b.doc_code, @ctype, b.pd_code, p.clinicalproccode FROM bill_procedure b JOIN procedure p ON p.pd_code = b.pd_code" &
                               " WHERE b.doc_code = @doc AND b.bill_date BETWEEN @from AND @to AND (@hosp = '0' OR b.mh_code = @hosp) ON CONFLICT DO NOTHING",
                               "ctype", .ConsultType, "doc", .DoctorCode, "from", .FromDate.Date, "to", .ToDate.Date, "hosp", .MultiHospitalCode).ExecuteNonQuery()
                End Using
            End With
        End Sub

    End Class
End Namespace
