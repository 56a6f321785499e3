' Serves a radiology result-entry page that lists orders for a date range and a set of procedure
' groups, with summary counts and search filters. On first load, Page_Load fills in these steps in
' order: the session outlet, the default dates from a back-days parameter, the procedure-group
' picker HTML, the category list and the grid. Later clicks on btnshow run FillRepeater again with
' whatever the hidden and filter fields now hold. FillRepeater fetches one DataTable from the
' business layer, then narrows it in memory with a DataTable.Select filter string built from the
' controls. SaveUpdateResultLock is a page web method called from script; it checks verification
' and lock state before saving a lock and answers with short code strings.
Imports System.Web.Services
Imports System.Reflection
Imports System.Globalization
Imports System.Web
Imports System.Web.UI.WebControls

Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class Radiology_ResultEntry
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Shared helper for session checks, script injection, date parsing and logging; the Shared web
    ''' method creates its own copy because it cannot reach instance fields.
    ''' </summary>
    Dim _genFn As New GenFunction

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Runs before any Session value is read below.
        _genFn.CheckSession()
        _genFn.RunScript(Me, "ChanegActive();", True)
        If Not Page.IsPostBack Then
            ' The outlet is looked up once per session; FillRepeater calls
            ' Session("OutletCode").ToString, so it must be set before the grid loads.
            If IsNothing(Session("OutletCode")) Then
                Session("OutletCode") = New RadiologyBLL().GetRadiooutlet(Session("HoCode"))
            End If
            Dim objRadiologyBLL As New RadiologyBLL
            txtTdate.Value = DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            Dim noOfBackdays As Integer = objRadiologyBLL.GetRADBackdaysParameter(Session("HoCode"))
            ' The back-days parameter is negated so AddDays moves backwards: 7 becomes -7, and a
            ' today of 10/05/yyyy gives a From date of 03/05/yyyy. The negative value is also kept
            ' in hidLabBackDays for client script.
            noOfBackdays = noOfBackdays * -1
            txtFdate.Value = Now.Date.AddDays(noOfBackdays).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            hidLabBackDays.Value = noOfBackdays
            ' The picker is built only when no group codes are held yet; with the hidden field
            ' empty, every group comes out checked.
            If Len(hdnNSCode.Value) = 0 Then
                FillProcedures()
            End If
            ' Strips trailing commas from the joined group codes.
            hdnNSCode.Value = hdnNSCode.Value.TrimEnd(",")
            LoadCategory()
            ' Must follow the date fields above, because FillRepeater throws when either date
            ' fails to parse as dd/MM/yyyy.
            FillRepeater()
            Dim objAppsettingsBLL As New AppsettingsBLL
            hdnMediwarePacs.Value = objAppsettingsBLL.IsMediwarePACSEnabled()
            FocuscmbWiseSelection()
        End If
        CheckRights()
        _genFn.RunScript(Me, "DateFunction();SetMainHeight();", True)
    End Sub
    Public Sub CheckRights()

    End Sub

    ''' <summary>
    ''' Builds the procedure-group picker as raw HTML in divNurseStationSel. It holds a header with
    ''' a select-all box and a close image, one list item per group sorted by PGC_DESC with its
    ''' PG_CODE in data-Nscode, then Ok and Cancel buttons. When no groups come back, the div is
    ''' emptied and hidden by script.
    ''' </summary>
    Public Sub FillProcedures()

        Dim objBLL As LabResultBLL
        Dim _dtProductType As New DataTable
        Dim _NSActive As String = ""
        Dim _NSChecked As String = ""
        Dim _NSAll As String
        _NSAll = ""
        Dim i As Integer = 0
        objBLL = New LabResultBLL
        _dtProductType = objBLL.GetProcedureGroups(Request("Module"), Session("UserCode"))
        If _dtProductType.Rows.Count > 0 Then
            _NSAll = "<span style=""line-height: 10px;margin-top: -10px;"" class='DocSelTitle'><input type='checkbox' id='ChkAll' runat='server' style='float: left;margin-right: 19px;'/>Change Procedure Groups</span> <img id='imgNurseClose' src='../Img/whiteclose.png' title='Close' class='BoxClose' style='background: rgb(100, 93, 93);width: 14px;height: 14px;margin-right: 6px;margin-top:19px;'><ul>"
            For Each dr As DataRow In _dtProductType.Select("", "PGC_DESC")
                If hdnNSCode.Value <> "" Then
                    ' A substring test on the whole comma-joined hidden value, not a
                    ' split-and-compare.
                    If hdnNSCode.Value.Contains(dr("PG_CODE").ToString) Then
                        _NSActive = " class='Active' "
                        _NSChecked = " checked='checked' "
                    Else
                        _NSActive = ""
                        _NSChecked = ""
                    End If
                Else
                    ' With nothing selected yet, every group is shown active and checked.
                    _NSActive = " class='Active' "
                    _NSChecked = " checked='checked' "
                End If
                ' The counter gives each checkbox a distinct id (chkProcedure1, chkProcedure2, …)
                ' so each label's for attribute targets its own box.
                i += 1
                _NSAll = _NSAll & "<li data-Nscode=" & dr("PG_CODE") & "><a href='#' " & _NSActive & "><input type='checkbox' " & _NSChecked & " id=chkProcedure" & i.ToString & " style='float: left;margin-right: 19px;top: 3px;'/><label for=chkProcedure" & i.ToString & ">" & Trim(StrConv(Trim(dr("PGC_DESC")), vbProperCase)) & "</label></a></li>"
            Next
            _NSAll = _NSAll & "</ul>"
            _NSAll = _NSAll & "<input type='button' class='NewButton' id='btnNurseOk' value='Ok' runat='server' style='width: 55px;margin-left: 147px;margin-top: 5px;margin-bottom: 5px;'/>"
            _NSAll = _NSAll & "<input type='button' class='NewButton' id='btnNurseClose' value='Cancel' runat='server' style='width: 55px;margin-left: 4px' />"
            divNurseStationSel.InnerHtml = _NSAll
        Else
            divNurseStationSel.InnerHtml = ""
            _genFn.RunScript(Me, "$('#divNurseStationSel').hide();", True)

        End If
    End Sub

    ''' <summary>
    ''' Validates the dates, builds a quoted group list and calls GetResultEntryDetails once. It
    ''' sets the header counts from the full result, then binds the repeater to the rows matching
    ''' the filter string, sorted, and sets the span counts. Any exception is logged and shown as a
    ''' generic error, and the Finally always reports that the refresh is complete.
    ''' </summary>
    Private Sub FillRepeater()
        Try
            Dim objBLL As New RadiologyBLL
            Dim dt As New DataTable
            Dim fromDate As DateTime
            If Not _genFn.ConvertToDate(txtFdate.Value.Trim, fromDate, "dd/MM/yyyy") Then
                Throw New Exception("Invalid From Date")
            End If
            Dim todate As DateTime


            If Not _genFn.ConvertToDate(txtTdate.Value.Trim, todate, "dd/MM/yyyy") Then
                Throw New Exception("Invalid To Date")
            End If

            Dim procedureGroups As String = ""



            ' Runs only after both dates parse; equal From and To dates pass.
            If fromDate > todate Then
                Throw New Exception("Please select a valid date range ")
            End If
            ' Produces a quoted list with a trailing comma, which is removed at the query call.
            ' For example, a hidden value of "A1, 'B2'," splits into "A1", " 'B2'" and "";
            ' trimming spaces and quotes gives A1 and B2, and the empty piece is skipped, giving
            ' 'A1','B2',.
            If hdnNSCode.Value.Trim.Length > 0 Then
                For Each code As String In hdnNSCode.Value.Split(","c)
                    Dim groupCode As String = code.Trim.Trim("'"c)
                    If groupCode.Length > 0 Then
                        procedureGroups &= "'" & groupCode.Replace("'", "''") & "',"
                    End If
                Next

            Else
                ' With no selection, every group returned for this module and user is used, from
                ' the same source FillProcedures reads; dt is reused here and cleared before the
                ' main query.
                Dim objLabBLL As New LabResultBLL
                dt = objLabBLL.GetProcedureGroups(Request("Module"), Session("UserCode"))
                If dt.Rows.Count > 0 Then
                    For Each dr As DataRow In dt.Select("", "PGC_DESC")
                        procedureGroups &= "'" & dr("PG_CODE").Trim & "',"
                    Next
                End If
            End If
            ' An empty list only raises a warning and moves focus; execution continues into the
            ' query.
            If procedureGroups.Trim.Length <= 0 Then
                _genFn.RunScript(Me, "ShowError('Warning','Procedure Group Not Found ');$('#BTNprocedure').focus();", True)
            End If
            Dim ParaMeter As New RadiologyParameterDTO
            ' Supplies two switches passed to the query; an orderAcceptenceRequResultEntry of "N"
            ' also hides the OrdrActnce elements after binding.
            ParaMeter = objBLL.GetRadiologyParaMeterSettings(Session("HoCode").ToString, Session("OutletCode").ToString)
            dt.Clear()
            Dim searchCategory As String = ""
            ' "0" is the placeholder item LoadCategory inserts at the top, meaning no category
            ' filter.
            If CmbCategory.SelectedValue <> "0" Then
                searchCategory = CmbCategory.SelectedValue
            End If
            Dim resultType As String = ""
            ' A missing or empty ResultType query value is passed as "".
            If Len(Request("ResultType")) > 0 Then
                resultType = Request("ResultType")
            End If
            dt = objBLL.GetResultEntryDetails(resultType, Session("OutletCode"), procedureGroups.TrimEnd(","), fromDate, todate, "", ParaMeter.orderAcceptenceRequResultEntry, ParaMeter.ShowProcedure, "N", searchCategory, "")
            Dim strsql As New System.Text.StringBuilder

            ' These header tiles count the unfiltered result, so they reflect only the date range,
            ' groups and category, not the text or radio filters below.
            divVvipReq.InnerText = dt.Select("PTC_PTTYPE='VV'").Count.ToString
            divVipreq.InnerText = dt.Select("PTC_PTTYPE='VI'").Count.ToString
            divEmerg.InnerText = dt.Select("BMC_ER='Y'").Count.ToString
            div1.InnerText = dt.Select("bmc_ipopind='IP'").Count.ToString
            div2.InnerText = dt.Select("bmc_ipopind='OP'").Count.ToString
            divHpReq.InnerText = dt.Select("BMC_PRIORITY='H'").Count.ToString
            divtotReq.InnerText = dt.Rows.Count


            '' filters
            Select Case cmbWiseSelection.Value
                ' The search-by selector chooses the column txtID is matched against with a
                ' contains-style LIKE: BW uses BM_NO, PW uses PT_NO and WW uses bdc_radorderno.
                ' Single quotes are doubled so the text stays one literal inside the Select
                ' expression.
                Case "BW"
                    ' Every clause checks whether the builder already has text to decide on a
                    ' leading " and", so clauses combine correctly in any order.
                    If strsql.ToString().Trim().Length > 0 Then
                        strsql.Append(" and BM_NO like '%" & txtID.Value.Trim.Replace("'", "''") & "%'")
                    Else
                        strsql.Append(" BM_NO like '%" & txtID.Value.Trim.Replace("'", "''") & "%'")
                    End If
                Case "PW"
                    If strsql.ToString().Trim().Length > 0 Then
                        strsql.Append(" and PT_NO like '%" & txtID.Value.Trim.Replace("'", "''") & "%'")
                    Else
                        strsql.Append(" PT_NO like '%" & txtID.Value.Trim.Replace("'", "''") & "%'")
                    End If
                Case "WW"
                    If strsql.ToString().Trim().Length > 0 Then
                        strsql.Append(" and bdc_radorderno like '%" & txtID.Value.Trim.Replace("'", "''") & "%'")
                    Else
                        strsql.Append(" bdc_radorderno like '%" & txtID.Value.Trim.Replace("'", "''") & "%'")
                    End If
            End Select

            ' Index 0 adds no condition; any later entry adds an equality test on BMC_CACR with
            ' the selected value.
            If cmbType.SelectedIndex > 0 Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and BMC_CACR ='" & cmbType.Value.Replace("'", "''") & "'")
                Else
                    strsql.Append(" BMC_CACR ='" & cmbType.Value.Replace("'", "''") & "'")
                End If
            End If

            If cmbOPIP.SelectedIndex > 0 Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and bmc_ipopind ='" & cmbOPIP.Value.Replace("'", "''") & "'")
                Else
                    strsql.Append(" bmc_ipopind ='" & cmbOPIP.Value.Replace("'", "''") & "'")
                End If
            End If

            If txtPatName.Value.Trim.Length > 0 Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and PTC_NAME like '%" & txtPatName.Value.Trim.Replace("'", "''") & "%'")
                Else
                    strsql.Append(" PTC_NAME like '%" & txtPatName.Value.Trim.Replace("'", "''") & "%'")
                End If
            End If
            If txtDoctor.Value.Trim.Length > 0 Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and RadDoctor like '%" & txtDoctor.Value.Trim.Replace("'", "''") & "%'")
                Else
                    strsql.Append(" RadDoctor like '%" & txtDoctor.Value.Trim.Replace("'", "''") & "%'")
                End If
            End If

            If txtTestName.Value.Trim.Length > 0 Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and pdc_desc like '%" & txtTestName.Value.Trim.Replace("'", "''") & "%'")
                Else
                    strsql.Append(" pdc_desc like '%" & txtTestName.Value.Trim.Replace("'", "''") & "%'")
                End If
            End If

            ' Only the first checked option in this chain adds a clause: high priority, OP, IP,
            ' emergency, VIP, then VVIP. The matching summary tile gets the SummaryActive class.
            If radHp.Checked Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and BMC_PRIORITY='H'")
                Else
                    strsql.Append(" BMC_PRIORITY='H'")
                End If
                _genFn.RunScript(Me, "$('.HPSub').addClass('SummaryActive');", True)

            ElseIf radOp.Checked Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and bmc_ipopind='OP'")
                Else
                    strsql.Append(" bmc_ipopind='OP'")
                End If
                _genFn.RunScript(Me, "$('.OPSUB').addClass('SummaryActive');", True)
            ElseIf radIp.Checked Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and bmc_ipopind='IP'")
                Else
                    strsql.Append(" bmc_ipopind='IP'")
                End If
                _genFn.RunScript(Me, "$('.IPSUB').addClass('SummaryActive');", True)
            ElseIf radEmergency.Checked Then
                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and BMC_ER='Y'")
                Else
                    strsql.Append(" BMC_ER='Y'")
                End If
                _genFn.RunScript(Me, "$('.emrgSUB').addClass('SummaryActive');", True)

            ElseIf radVip.Checked Then

                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and PTC_PTTYPE='VI'")
                Else
                    strsql.Append(" PTC_PTTYPE='VI'")
                End If
                _genFn.RunScript(Me, "$('.vipSub').addClass('SummaryActive');", True)
            ElseIf radVvip.Checked Then

                If strsql.ToString().Trim().Length > 0 Then
                    strsql.Append(" and PTC_PTTYPE='VV'")
                Else
                    strsql.Append(" PTC_PTTYPE='VV'")
                End If
                _genFn.RunScript(Me, "$('.vvipsub').addClass('SummaryActive');", True)
            End If

            Dim SortField As String
            ' Newest bmd_date first, then ordered by BM_NO, PD_CODE and pdc_desc.
            SortField = "bmd_date DESC,bm_no,PD_CODE,pdc_desc"
            If dt.Rows.Count <> 0 Then
                ' An empty filter string makes DataTable.Select return every row, so no filters
                ' means the full list.
                RptResultEntryDetails.DataSource = dt.Select(strsql.ToString().Trim(), SortField.Trim())
                RptResultEntryDetails.DataBind()
                DivRepeater.Visible = True
                If ParaMeter.orderAcceptenceRequResultEntry = "N" Then
                    _genFn.RunScript(Me, "$('.OrdrActnce').css('display','none');", True)
                End If
            Else
                ' An empty string enumerates to no items, so the repeater renders nothing;
                ' DivRepeater visibility is left unchanged here.
                RptResultEntryDetails.DataSource = ""
                RptResultEntryDetails.DataBind()
            End If

            ' The span counts combine the active filters with each category. For example, with a
            ' name filter "PTC_NAME like '%AB%'", SpnEmerg counts rows matching both that and
            ' BMC_ER='Y'. If the IP radio filter is on, SpnOp comes out 0.
            If strsql.ToString().Trim().Length > 0 Then
                SpnEmerg.InnerText = dt.Select(strsql.ToString + " and BMC_ER='Y'").Count.ToString
                SpnIp.InnerText = dt.Select(strsql.ToString + " and bmc_ipopind='IP'").Count.ToString
                SpnOp.InnerText = dt.Select(strsql.ToString + " and bmc_ipopind='OP' ").Count.ToString
                SpnVip.InnerText = dt.Select(strsql.ToString + " and PTC_PTTYPE='VI'").Count.ToString
                SpnVVip.InnerText = dt.Select(strsql.ToString + "  and PTC_PTTYPE='VV' ").Count.ToString
            Else
                SpnVVip.InnerText = dt.Select("PTC_PTTYPE='VV'").Count.ToString
                SpnVip.InnerText = dt.Select("PTC_PTTYPE='VI'").Count.ToString
                SpnEmerg.InnerText = dt.Select("BMC_ER='Y'").Count.ToString
                SpnIp.InnerText = dt.Select("bmc_ipopind='IP'").Count.ToString
                SpnOp.InnerText = dt.Select("bmc_ipopind='OP'").Count.ToString

            End If
            ' Runs after binding so the client colouring sees the new rows.
            _genFn.RunScript(Me, "SetColor();", False)


        Catch ex As Exception
            _genFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl.ToString, ex, "", "")
            _genFn.RunScript(Me, "ShowError('Error','Error on loading results ');", True)
        Finally
            ' Runs on success and failure alike.
            _genFn.RunScript(Me, "$('#divLoadStatus').html('Refresh Complete.');", True)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the grid, then fires change on the search-by selector so client script updates its
    ''' state for the current option.
    ''' </summary>
    Protected Sub btnshow_ServerClick(sender As Object, e As EventArgs) Handles btnshow.ServerClick
        FillRepeater()
        _genFn.RunScript(Me, "$('#ContentPlaceHolder1_cmbWiseSelection').trigger('change')", False)
    End Sub

    ''' <summary>
    ''' Shortens display text. DBNull gives "". Text longer than 30 characters after trimming gives
    ''' its first 30 untrimmed characters plus "..", so a 35-character value becomes 32 characters.
    ''' Anything else is returned unchanged, converted to String.
    ''' </summary>
    Public Function TrimData(ByVal Val As Object) As String
        If IsDBNull(Val) Then
            Return ""
        Else
            If Val.ToString.Trim.Length > 30 Then
                Return Val.ToString.Substring(0, 30) & ".."
            Else
                Return Val
            End If

        End If
    End Function

    <WebMethod()> _
    Public Shared Function SaveUpdateResultLock(ByVal paramData As Dictionary(Of String, String)) As String
        Dim objBLL As New RadiologyBLL
        Dim dt As New DataTable
        Dim message As String
        Dim _genFn As New GenFunction
        Try
            _genFn.CheckSession()
            If paramData("CancelStatus").Trim = "N" Then
                Dim res As New DataTable
                ' The three comma lists are converted by ToInList before the verification lookup.
                res = objBLL.CheckResultVerfied(ToInList(paramData("pdCode")), ToInList(paramData("bmcSlno")), ToInList(paramData("bmcCnt")))
                If res.Rows.Count > 0 Then
                    ' Compares the verifying user's US_CODE with the session user to tell "V" from
                    ' the lock check.
                    If res.Rows(0).Item("US_CODE") = HttpContext.Current.Session("UserCode") Then
                        dt = objBLL.CheckResultBlockedOrNot(ToInList(paramData("pdCode")), ToInList(paramData("bmcSlno")), ToInList(paramData("bmcCnt")))
                        If dt.Rows.Count > 0 Then
                            message = dt.Rows(0).Item("USC_NAME") & "@@" & dt.Rows(0).Item("RLC_MACHINE").ToString
                            ' The jump skips the save and returns the message straight away.
                            GoTo retorn
                        Else
                            message = "M"
                            GoTo retorn
                        End If
                    Else
                        message = "V"
                        GoTo retorn
                        ' return an Message That it is already verified
                    End If
                End If
            End If

            '' change the status of the cancel procedure reults to N not required
            If paramData("CancelStatus").Trim = "N" Then
                ' Reached when no verification row exists; a held lock returns the holder's name
                ' and machine joined by "@@" so script can split them.
                dt = objBLL.CheckResultBlockedOrNot(ToInList(paramData("pdCode")), ToInList(paramData("bmcSlno")), ToInList(paramData("bmcCnt")))
                If dt.Rows.Count > 0 Then
                    message = dt.Rows(0).Item("USC_NAME") & "@@" & dt.Rows(0).Item("RLC_MACHINE").ToString
                    GoTo retorn
                End If
            End If
            Dim res1 As Boolean
            ' The raw comma lists are passed here, not the ToInList form.
            res1 = objBLL.SaveUpdateResultLock(paramData("pdCode"), paramData("bmcSlno"), paramData("bmcCnt"), HttpContext.Current.Session("UserCode"), paramData("CancelStatus"))
            If res1 Then
                message = "T"
                GoTo retorn
            Else
                message = "F"
                GoTo retorn
            End If
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl.ToString, ex, "", "")
            message = "F"
        End Try
retorn:
        Return message
    End Function

    ''' <summary>
    ''' Doubles single quotes, then turns each comma into ',' so "P1,P2" becomes P1','P2; no outer
    ''' quotes are added here.
    ''' </summary>
    Private Shared Function ToInList(ByVal values As String) As String
        Return values.Replace("'", "''").Replace(",", "','")
    End Function

    ''' <summary>
    ''' Takes the search-by option from the SearchSelection query value only when it is BW, PW or
    ''' WW, and uses BW otherwise. The item is then selected by its text, that text becomes txtID's
    ''' placeholder, and focus moves to txtID.
    ''' </summary>
    Public Sub FocuscmbWiseSelection()
        ' Clears any prior selection so only the item chosen below ends up selected.
        cmbWiseSelection.SelectedIndex = -1
        Dim li As ListItem
        Dim permvals As String = "BW,PW,WW"
        If Not IsNothing(Request("SearchSelection")) Then
            If permvals.Split(","c).Contains(Request("SearchSelection").Trim) Then
                li = cmbWiseSelection.Items.FindByValue(Request("SearchSelection").Trim)
            Else
                li = cmbWiseSelection.Items.FindByValue("BW")
            End If
        Else
            li = cmbWiseSelection.Items.FindByValue("BW")
        End If
        cmbWiseSelection.Items.FindByText(li.ToString).Selected = True
        txtID.Attributes.Add("placeholder", li.ToString)
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' Fills the category list with PC_CODE values and PCC_DESC texts, then puts a "0" placeholder
    ''' at the top, which FillRepeater treats as no category. Errors are only logged, leaving the
    ''' list without the placeholder.
    ''' </summary>
    Private Sub LoadCategory()
        Try
            Dim objBLL As New RadiologyBLL

            Dim dtSource As DataTable = objBLL.GetProcedureCategory("R", "")
            CmbCategory.DataSource = dtSource
            CmbCategory.DataValueField = "PC_CODE"
            CmbCategory.DataTextField = "PCC_DESC"
            CmbCategory.DataBind()
            CmbCategory.Items.Insert(0, New ListItem("--Category--", "0"))
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl.ToString, ex, "", "")
        Finally
        End Try
    End Sub
End Class
