Imports System.IO
Imports Cylaza.Mediware.CAS.Core

' Every test class works on the one database.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a new instance for each test, so the constructor's reset gives every test the same
''' rows.
''' </summary>
Public Class CoreTests

    Private ReadOnly _bll As New RadiologyBLL

    Public Sub New()
        TestData.Reset()
    End Sub

    ''' <summary>
    ''' Asks for outlet RAD1 with the same fixed "" and "N" arguments the page passes. The order
    ''' numbers come back sorted by DataTable.Select and comma-joined.
    ''' </summary>
    Private Function OrderNumbers(ByVal groups As String, ByVal fromDate As DateTime, ByVal toDate As DateTime,
                                  Optional ByVal orderAcceptance As String = "N", Optional ByVal category As String = "") As String
        Dim dt As DataTable = _bll.GetResultEntryDetails("", "RAD1", groups, fromDate, toDate, "", orderAcceptance, "N", "N", category, "")
        Return String.Join(",", dt.Select("", "bdc_radorderno").Select(Function(row) row("bdc_radorderno")))
    End Function

    <Fact>
    Public Sub ResultEntryDetailsKeepTheOutletsRadiologyOrdersOfTheRangeGroupsCategoryAndAcceptance()
        ' W004 is outlet RAD2's, and W005 was billed ten days ago. L001's procedure has category
        ' L1, whose type is "L".
        Dim today As DateTime = DateTime.Today
        ' Another outlet's bill, an older bill and the lab procedure stay out.
        Assert.Equal("W001,W002,W003", OrderNumbers("'G1','G2'", today, today))
        ' Both days are whole: a bill at 23:30 of the To day is in.
        Assert.Equal("W005", OrderNumbers("'G1'", today.AddDays(-10), today.AddDays(-10)))
        ' The range now covers B004, but W005's procedure is in G1, so G2 keeps only W002.
        Assert.Equal("W002", OrderNumbers("'G2'", today.AddDays(-10), today))
        ' An empty group list becomes IN (NULL), which matches no row.
        Assert.Equal("", OrderNumbers("", today, today))
        ' C2 is the CT category, which only P2 (order W002) belongs to.
        Assert.Equal("W002", OrderNumbers("'G1','G2'", today, today, category:="C2"))
        ' Only W001 is accepted among today's RAD1 orders.
        Assert.Equal("W001", OrderNumbers("'G1','G2'", today, today, orderAcceptance:="Y"))
    End Sub

    <Fact>
    Public Sub ResultEntryDetailsNameTheLockHolderAndLeaveNoComparedColumnNull()
        ' This lock is on W002's procedure, bill serial and count, and is held by U2.
        TestData.Execute("INSERT INTO result_lock VALUES ('P2', 1, 2, 'U2', 'ward-pc')")
        Dim dt As DataTable = _bll.GetResultEntryDetails("", "RAD1", "'G1','G2'", DateTime.Today, DateTime.Today, "", "N", "N", "N", "", "")
        Assert.Equal("Ben Thomas", dt.Select("bdc_radorderno = 'W002'")(0)("BlockUser"))
        ' A row with no lock gets DBNull from the left join to users.
        Assert.True(IsDBNull(dt.Select("bdc_radorderno = 'W001'")(0)("BlockUser")))
        ' Every returned row is checked for each listed column. DataTable column names are matched
        ' regardless of case, so the mixed case here still finds them.
        For Each column As String In {"PTC_PTTYPE", "BMC_ER", "bmc_ipopind", "BMC_PRIORITY", "TSC_URGENT", "SRC_PRILIMINARY", "insured", "BMC_MLC", "bmc_donor", "SCAN_ENTERED", "Priority", "BDN_REFUNDAMT", "BMN_NETAMT", "bmd_date"}
            Assert.Equal(0, dt.Select(column & " IS NULL").Length)
        Next
    End Sub

    <Fact>
    Public Sub ProcedureGroupsAreTheUsersOfTheModuleAndCategoriesOfTheType()
        ' U1 is also linked to G3, but G3 belongs to the LAB module.
        Dim groups As DataTable = New LabResultBLL().GetProcedureGroups("RAD", "U1")
        Assert.Equal({"G1", "G2"}, groups.Select("", "PG_CODE").Select(Function(row) row("PG_CODE").ToString))
        Assert.Equal(1, New LabResultBLL().GetProcedureGroups("RAD", "U2").Rows.Count)
        ' Only type "R" categories are returned, ordered by description, so CT comes before X-Ray.
        Dim categories As DataTable = _bll.GetProcedureCategory("R", "")
        Assert.Equal({"CT", "X-Ray"}, categories.Select("", "PCC_DESC").Select(Function(row) row("PCC_DESC").ToString))
    End Sub

    <Fact>
    Public Sub SettingsComeFromTheHospitalAndOutlet()
        ' Reset inserts only one rad_setting row, for H1 and RAD1, so this changes just that row.
        TestData.Execute("UPDATE rad_setting SET order_acceptance = 'Y'")
        Assert.Equal("RAD1", _bll.GetRadiooutlet("H1"))
        Assert.Equal(7, _bll.GetRADBackdaysParameter("H1"))
        Assert.Equal("Y", _bll.GetRadiologyParaMeterSettings("H1", "RAD1").orderAcceptenceRequResultEntry)
        ' RAD2 has no settings row, so the DTO keeps its "N" default.
        Assert.Equal("N", _bll.GetRadiologyParaMeterSettings("H1", "RAD2").orderAcceptenceRequResultEntry)
        ' After the truncate app_setting has no PACS row, so GetValue returns Nothing and the
        ' default "N" is used.
        Assert.Equal("N", New AppsettingsBLL().IsMediwarePACSEnabled())
        TestData.Execute("INSERT INTO app_setting VALUES ('PACS', 'Y')")
        Assert.Equal("Y", New AppsettingsBLL().IsMediwarePACSEnabled())
    End Sub

    <Fact>
    Public Sub ALockIsSeenUntilItIsReleased()
        ' Taking a lock reads the requesting machine from the request: the page tests take it.
        TestData.Execute("INSERT INTO result_lock VALUES ('P1', 1, 1, 'U1', 'ward-pc'), ('P2', 1, 2, 'U1', 'ward-pc')")
        ' InLists adds the outer quotes, so "P1','P2" becomes IN ('P1','P2'). Both inserted locks
        ' match.
        Dim locks As DataTable = _bll.CheckResultBlockedOrNot("P1','P2", "1','1", "1','2")
        Assert.Equal(2, locks.Rows.Count)
        ' Both locks have the same holder and machine, so it doesn't matter which row comes first.
        Assert.Equal("Asha Nair", locks.Rows(0)("USC_NAME"))
        Assert.Equal("ward-pc", locks.Rows(0)("RLC_MACHINE"))
        ' A cancelStatus other than "N" deletes the locks; two rows go, so the result is True.
        Assert.True(_bll.SaveUpdateResultLock("P1,P2", "1,1", "1,2", "U1", "Y"))
        Assert.Equal(0, _bll.CheckResultBlockedOrNot("P1','P2", "1','1", "1','2").Rows.Count)
        ' No lock is left to delete, so zero rows change and the result is False.
        Assert.False(_bll.SaveUpdateResultLock("P1", "1", "1", "U1", "Y"))
    End Sub

    <Fact>
    Public Sub AVerifiedResultNamesItsVerifier()
        TestData.Execute("INSERT INTO result_verified VALUES ('P1', 1, 1, 'U2')")
        Assert.Equal("U2", _bll.CheckResultVerfied("P1", "1", "1").Rows(0)("US_CODE"))
        Assert.Equal(0, _bll.CheckResultVerfied("P2", "1", "2").Rows.Count)
    End Sub

    <Fact>
    Public Sub ConvertToDateTakesTheExactFormatOnly()
        Dim value As DateTime
        ' With dd/MM/yyyy, "05/12/2026" is 5 December.
        Assert.True(New GenFunction().ConvertToDate("05/12/2026", value, "dd/MM/yyyy"))
        Assert.Equal(New DateTime(2026, 12, 5), value)
        Assert.False(New GenFunction().ConvertToDate("2026-12-05", value, "dd/MM/yyyy"))
        ' The format matches here, but 31 February is not a real date.
        Assert.False(New GenFunction().ConvertToDate("31/02/2026", value, "dd/MM/yyyy"))
    End Sub

    <Fact>
    Public Sub AddToLogFileAppendsTheMessageAndTheException()
        ' Call is needed because the statement starts with New. The log is read back from Logs, so
        ' the test configuration's LogFolder must name that folder.
        Call New GenFunction().AddToLogFile("Method : Test", New InvalidOperationException("broken"), "", "")
        Dim log As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Logs", "Error.log"))
        Assert.Contains("Method : Test", log)
        ' Convert.ToString of the exception puts ": broken" right after the exception type's full
        ' name.
        Assert.Contains("InvalidOperationException: broken", log)
    End Sub

End Class
