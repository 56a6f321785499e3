Imports System.Web
Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    Public Class RadiologyBLL

        ''' <summary>
        ''' The hospital's radiology outlet, or Nothing when the hospital has no radiology settings.
        ''' </summary>
        Public Function GetRadiooutlet(ByVal hoCode As String) As String
            Return DataAccess.GetValue("SELECT outlet_code FROM rad_setting WHERE ho_code = @p0", hoCode)
        End Function

        ''' <summary>
        ''' How many days back the result-entry list starts by default (0 when not set).
        ''' </summary>
        Public Function GetRADBackdaysParameter(ByVal hoCode As String) As Integer
            Return CInt(If(DataAccess.GetValue("SELECT backdays FROM rad_setting WHERE ho_code = @p0", hoCode), 0))
        End Function

        Public Function GetRadiologyParaMeterSettings(ByVal hoCode As String, ByVal outletCode As String) As RadiologyParameterDTO
            Dim settings As New RadiologyParameterDTO
            Dim dt As DataTable = DataAccess.GetDataTable("SELECT order_acceptance, show_procedure FROM rad_setting WHERE ho_code = @p0 AND outlet_code = @p1", hoCode, outletCode)
            If dt.Rows.Count > 0 Then
                settings.orderAcceptenceRequResultEntry = dt.Rows(0)("order_acceptance")
                settings.ShowProcedure = dt.Rows(0)("show_procedure")
            End If
            Return settings
        End Function

        ''' <summary>
        ''' PC_CODE and PCC_DESC of the procedure categories of the type ("R" for radiology). The
        ''' page passes "" as the second argument, for every category of the type.
        ''' </summary>
        Public Function GetProcedureCategory(ByVal categoryType As String, ByVal filter As String) As DataTable
            Return DataAccess.GetDataTable("SELECT pc_code, pcc_desc FROM procedure_category WHERE pcc_type = @p0 ORDER BY pcc_desc", categoryType)
        End Function

        ''' <summary>
        ''' One row per ordered radiology procedure of the outlet billed from fromDate to toDate
        ''' (both days whole) in the procedure groups, given as a quoted SQL list ("'A','B'"; empty
        ''' gives no rows). A category other than "" keeps its procedures only; orderAcceptance "Y"
        ''' keeps accepted orders only. BlockUser is the name of the user who holds the result's
        ''' lock. The page passes billNo and patientNo as "" and cancelled as "N": no filter.
        ''' </summary>
        Public Function GetResultEntryDetails(ByVal resultType As String, ByVal outletCode As String, ByVal procedureGroups As String, ByVal fromDate As DateTime, ByVal toDate As DateTime,
                                              ByVal billNo As String, ByVal orderAcceptance As String, ByVal showProcedure As String, ByVal cancelled As String,
                                              ByVal category As String, ByVal patientNo As String) As DataTable
            Return DataAccess.GetDataTable(
                "SELECT p.pt_no, p.ptc_name, p.ptc_pttype, p.insured, b.bm_no, b.bmd_date, b.bmc_slno, d.bmc_cnt, b.bmc_ipopind, b.bmc_er, b.bmc_priority, " &
                "b.bmc_cacr, b.bmc_mlc, b.bmc_donor, b.bmn_netamt, b.billingremark, d.bdc_radorderno, d.bdn_refundamt, d.pd_code, pr.pdc_desc, d.prodesc, " &
                "d.techinstns, d.tsc_urgent, d.src_priliminary, d.scan_entered, d.scan_no, d.remarks, d.priority, d.raddoctor, u.usc_name AS blockuser " &
                "FROM bill b JOIN bill_detail d ON d.bmc_slno = b.bmc_slno JOIN patient p ON p.pt_no = b.pt_no " &
                "JOIN procedure pr ON pr.pd_code = d.pd_code JOIN procedure_category c ON c.pc_code = pr.pc_code " &
                "LEFT JOIN result_lock l ON l.pd_code = d.pd_code AND l.bmc_slno = d.bmc_slno AND l.bmc_cnt = d.bmc_cnt " &
                "LEFT JOIN users u ON u.us_code = l.us_code " &
                "WHERE c.pcc_type = 'R' AND b.outlet_code = @p0 AND b.bmd_date >= @p1 AND b.bmd_date < @p2 " &
                "AND pr.pg_code IN (" & If(procedureGroups.Trim = "", "NULL", procedureGroups) & ") " &
                "AND (@p3 = '' OR pr.pc_code = @p3) AND (@p4 <> 'Y' OR d.accepted = 'Y')",
                outletCode, fromDate.Date, toDate.Date.AddDays(1), category, orderAcceptance)
        End Function

        ''' <summary>
        ''' The verified results among the procedures, with the verifying user in US_CODE. Each
        ''' argument is a list quoted inside, without its outer quotes ("P1','P2").
        ''' </summary>
        Public Function CheckResultVerfied(ByVal pdCodes As String, ByVal bmcSlnos As String, ByVal bmcCnts As String) As DataTable
            Return DataAccess.GetDataTable("SELECT pd_code, bmc_slno, bmc_cnt, us_code FROM result_verified " & InLists(pdCodes, bmcSlnos, bmcCnts))
        End Function

        ''' <summary>
        ''' The locks on the procedures, with the holder's name in USC_NAME and the machine in
        ''' RLC_MACHINE. The arguments are as CheckResultVerfied's.
        ''' </summary>
        Public Function CheckResultBlockedOrNot(ByVal pdCodes As String, ByVal bmcSlnos As String, ByVal bmcCnts As String) As DataTable
            Return DataAccess.GetDataTable("SELECT l.pd_code, l.bmc_slno, l.bmc_cnt, u.usc_name, l.rlc_machine FROM result_lock l JOIN users u ON u.us_code = l.us_code " & InLists(pdCodes, bmcSlnos, bmcCnts))
        End Function

        Private Shared Function InLists(ByVal pdCodes As String, ByVal bmcSlnos As String, ByVal bmcCnts As String) As String
            Return "WHERE pd_code IN ('" & pdCodes & "') AND bmc_slno IN ('" & bmcSlnos & "') AND bmc_cnt IN ('" & bmcCnts & "')"
        End Function

        ''' <summary>
        ''' Locks the procedures for the user and the requesting machine when cancelStatus is "N",
        ''' and releases their locks otherwise. The lists are plain comma lists, one entry per
        ''' procedure in each. True when any lock was written or released.
        ''' </summary>
        Public Function SaveUpdateResultLock(ByVal pdCodes As String, ByVal bmcSlnos As String, ByVal bmcCnts As String, ByVal userCode As String, ByVal cancelStatus As String) As Boolean
            Dim procedures As String = "unnest(@p0::text[], @p1::int[], @p2::int[]) AS r(pd_code, bmc_slno, bmc_cnt)"
            Dim values As Object() = {SplitList(pdCodes), SplitList(bmcSlnos), SplitList(bmcCnts)}
            If cancelStatus.Trim = "N" Then
                Return DataAccess.Execute("INSERT INTO result_lock (pd_code, bmc_slno, bmc_cnt, us_code, rlc_machine) SELECT r.*, @p3, @p4 FROM " & procedures,
                                          values(0), values(1), values(2), userCode, HttpContext.Current.Request.UserHostName) > 0
            End If
            Return DataAccess.Execute("DELETE FROM result_lock l USING " & procedures & " WHERE l.pd_code = r.pd_code AND l.bmc_slno = r.bmc_slno AND l.bmc_cnt = r.bmc_cnt", values) > 0
        End Function

        Private Shared Function SplitList(ByVal values As String) As String()
            Return values.Split(","c).Select(Function(value) value.Trim).ToArray
        End Function

    End Class

End Namespace
