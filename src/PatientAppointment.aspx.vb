Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class FrontDesk_PatientAppointment
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Runs the front-desk appointment search: the user fills in criteria, and the page turns them
    ''' into a SQL condition string and binds the rows that come back to a visible grid and a second
    ''' grid. btnAppoinmentSearch_Click checks the input and resets paging. AppointmentSearch builds
    ''' the filter and binds the results. Paging, the column-chooser OK button and the Excel export
    ''' each call AppointmentSearch again, because the grids keep no rows between requests. The only
    ''' shared state is the form controls and the single GenFunction instance, which every handler
    ''' uses to push client script and write the log.
    ''' </summary>
    Dim _genFun As New GenFunction


    ''' <summary>
    ''' Entry point for a new search. It rejects a search with no criteria and a reversed date
    ''' range, then resets paging and hands off to AppointmentSearch.
    ''' </summary>
    Protected Sub btnAppoinmentSearch_Click(sender As Object, e As EventArgs) Handles btnAppoinmentSearch.Click
        Dim dtfrom As Date = Nothing
        Dim dtTo As Date = Nothing
        ' The calendar script is registered before any early exit, so the date pickers still work
        ' when a validation warning is returned.
        _genFun.RunScript(Me, " calender();", False)

        '==== Search only if any one which has values or bind patient list as default
        '=== Validation
        If txtAddress.Value.Trim.Length = 0 And txtBokDate.Value.Trim.Length = 0 And txtFrmAppt.Value.Trim.Length = 0 And txtMobile.Value.Trim.Length = 0 And txtPhone.Value.Trim.Length = 0 And txtPId.Value.Trim.Length = 0 And txtPtName.Value.Trim.Length = 0 And txtToAppt.Value.Trim.Length = 0 And cmbDoctor.Value.Trim.Length = 0 And cmbSalutation.Value.Trim.Length = 0 And chkAptCancelPt.Checked = False Then

            ' This check treats the cancelled-only checkbox as a criterion, so ticking it alone is
            ' enough to run a search.
            _genFun.RunScript(Me, "ShowError('Warning','Please enter atleast one criteria ');", False)

            txtPId.Focus()
            Exit Sub

        End If
        ' The order is compared only when both dates are filled. The result of ConvertToDate is
        ' ignored here, so badly formatted dates are caught later by the dStatus check in
        ' AppointmentSearch.
        If ((txtFrmAppt.Value.Trim.Length > 0) And (txtToAppt.Value.Trim.Length > 0)) Then
            _genFun.ConvertToDate(txtFrmAppt.Value, dtfrom, "dd/MM/yyyy")
            _genFun.ConvertToDate(txtToAppt.Value, dtTo, "dd/MM/yyyy")
            If (dtfrom > dtTo) = True Then
                ' The search panel is kept open and the result list hidden, so the user can
                ' correct the dates in place.
                _genFun.RunScript(Me, "$('#PatientSearch').show();$('#ColumnDiv').hide(); $('#divbtns').show();", True)

                _genFun.RunScript(Me, "$('#SearchListDiv').hide();", True)


                _genFun.RunScript(Me, "ShowError('Warning','Appointment from date should be less than appointment to date.');", False)
                txtFrmAppt.Focus()
                Exit Sub
            End If
        End If
        ' Clears any earlier banner so an old message does not stay beside the new results.
        ShowMessage("")
        ' A new search always starts on the first page. Without this, a grid left on page 3 could
        ' point past the end of a smaller result set.
        grdAppoinment.PageIndex = 0
        _genFun.RunScript(Me, "$('#ui-datepicker-div').hide();", True)
        AppointmentSearch()

    End Sub

    ''' <summary>
    ''' Writes sMessage straight into a jQuery html() call inside single quotes, so callers must
    ''' pass text with no unescaped quotes. An empty message hides the banner. With bAutoHide, the
    ''' banner fades out after 6000 ms.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim sHtml As String
        If sMessage = "" Then
            sHtml = "$('#divMessage').html('').hide();"
        Else
            sHtml = "$('#divMessage').html('" & sMessage & "');" & _
                    "$('#divMessage').show();"
            If bAutoHide Then sHtml += "$('#divMessage').delay(6000).fadeOut('slow');"
        End If
        ' The key is a timestamp to the second joined with the next Rnd value, so two blocks
        ' registered in the same second still get distinct keys and neither is dropped as a
        ' duplicate.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), sHtml, True)
    End Sub

    ''' <summary>
    ''' Builds a condition string in which every filter fragment starts with AND and targets table
    ''' aliases A, B, C and D. GetFrontDeskDatatable then runs it. The rows are bound to
    ''' grdAppoinment and grdDummyAppoinmentSearch, and the search and result panels are shown or
    ''' hidden to match the outcome.
    ''' </summary>
    Private Sub AppointmentSearch()

        Dim objBLL As New OutPatientBLL
        Dim objPtBll As PatientBLL
        Dim objSetBll As New SettingsBLL
        Dim mySettings As New HospitalSettingsDto
        Dim appnoCondition As String = ""
        Dim dtPatientInfo As New DataTable
        objPtBll = New PatientBLL
        Dim dtBokDate As Date

        Dim dtfrom As Date
        Dim dtTo As Date
        Dim toDate As Date = Date.Today
        ' The default window runs from today minus 7 days through today. BETWEEN includes both
        ' ends, so eight calendar days are covered.
        Dim fromDate As Date = DateAdd(DateInterval.Day, -7, toDate)
        Dim dStatus As Boolean

        ' Each of the three date boxes must be blank or parse as dd/MM/yyyy. For example, a from
        ' date of 31/12 with no year fails ConvertToDate, the box is not blank, and dStatus
        ' becomes False.
        dStatus = _genFun.ConvertToDate(txtFrmAppt.Value, dtfrom, "dd/MM/yyyy") Or txtFrmAppt.Value.Trim.Length = 0
        dStatus = dStatus And (_genFun.ConvertToDate(txtToAppt.Value, dtTo, "dd/MM/yyyy") Or txtToAppt.Value.Trim.Length = 0)
        dStatus = dStatus And (_genFun.ConvertToDate(txtBokDate.Value, dtBokDate, "dd/MM/yyyy") Or txtBokDate.Value.Trim.Length = 0)
        If dStatus = False Then
            _genFun.RunScript(Me, "ShowError('Warning','Please enter dates as dd/MM/yyyy');", False)
            Exit Sub
        End If
        Dim sDoctorCode As String = cmbDoctor.Value

        Try
            mySettings = objSetBll.GetHospitalSettings

            If Not txtPId.Value.Trim.Length = 0 Then
                Dim objPatientVisitationNew As New PatientBLL

                ' The typed patient number is passed through PatientNumberConvert and written back
                ' into the box, so the user sees the form that was actually searched.
                txtPId.Value = objPatientVisitationNew.PatientNumberConvert(txtPId.Value.Trim)

                _genFun.RunScript(Me, "$('#txtPatientID').val('" & HttpUtility.JavaScriptStringEncode(txtPId.Value) & "')", False)
                ' The patient number is upper-cased and has its single quotes removed, and it must
                ' match exactly. Name and address below use LIKE with quotes doubled instead.
                appnoCondition = "AND A.PT_NO= '" & (txtPId.Value.Trim).ToUpper.Replace("'", "") & "'  "
            End If

            If Not txtPtName.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "AND UPPER(C.PTC_NAME) LIKE '%" & (txtPtName.Value.Trim).ToUpper.Replace("'", "''") & "%'  "
            End If
            If Not txtPhone.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "AND A.PTC_LOPHONE LIKE '%" & (txtPhone.Value.Trim).ToUpper.Replace("'", "") & "%'  "
            End If
            If Not cmbSalutation.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "AND B.SA_CODE = '" & cmbSalutation.Value.Trim.Replace("'", "''") & "'  "
            End If

            If Not txtMobile.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "AND  UPPER(C.PTC_MOBILE) LIKE '%" & (txtMobile.Value.Trim).ToUpper.Replace("'", "") & "%'  "
            End If

            If Not txtAddress.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "AND UPPER(C.PTC_ADD1) LIKE '%" & (txtAddress.Value.Trim).ToUpper.Replace("'", "''") & "%'  "
            End If


            ' Four date cases follow. Both blank gives the last 7 days. Both set gives from
            ' through to. From only runs through today. To only is refused.
            If txtFrmAppt.Value.Trim.Length = 0 And txtToAppt.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & " and TRUNC (C.PTD_DATE) BETWEEN TO_DATE ('" & fromDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy') " & " And TO_DATE ('" & toDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')  "

                ''   Last 7days only
            End If
            If txtFrmAppt.Value.Trim.Length > 0 And txtToAppt.Value.Trim.Length > 0 Then
                appnoCondition = appnoCondition & "and TRUNC (C.PTD_DATE) BETWEEN TO_DATE ('" & dtfrom.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy') " & " And TO_DATE ('" & dtTo.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')  "

            End If
            If txtFrmAppt.Value.Trim.Length > 0 And txtToAppt.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "and TRUNC (C.PTD_DATE) BETWEEN TO_DATE ('" & dtfrom.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy') " & " And TO_DATE ('" & toDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')  "
            End If
            ' A to date alone is rejected after the other fragments were built, so no query runs
            ' and the grids keep their previous contents.
            If txtFrmAppt.Value.Trim.Length = 0 And txtToAppt.Value.Trim.Length > 0 Then

                txtFrmAppt.Focus()
                _genFun.RunScript(Me, "ShowError('Warning','Please select a valid from date ');", False)
                Exit Sub
            End If


            ' The booking date matches the day part of C.ADD_DATE. It is applied together with
            ' whatever PTD_DATE range was chosen above, including the default 7-day window.
            If Not txtBokDate.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "and trunc(C.ADD_DATE)= TO_DATE('" & dtBokDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "',  'dd/MM/yyyy')"

            End If

            If Not cmbDoctor.Value.Trim.Length = 0 Then
                appnoCondition = appnoCondition & "AND D.DO_CODE = '" & cmbDoctor.Value.Trim.Replace("'", "''") & "'  "
            End If

            ' This only narrows the results to cancelled appointments. Leaving the box unchecked
            ' adds no filter, so cancelled and active rows both appear.
            If chkAptCancelPt.Checked = True Then
                appnoCondition = appnoCondition & "AND C.ADC_CANCEL='Y'"
            End If

            appnoCondition = appnoCondition.Trim
            ' Strips a dangling trailing AND or OR. Each fragment here ends in a value or a quote,
            ' so this applies only if a fragment ends with a bare keyword.
            If Right(appnoCondition.ToUpper, 4) = " AND" Then
                appnoCondition = appnoCondition.Substring(0, appnoCondition.Length - 4)
            ElseIf Right(appnoCondition.ToUpper, 3) = " OR" Then
                appnoCondition = appnoCondition.Substring(0, appnoCondition.Length - 3)
            End If
            Dim dc As DataColumn = New DataColumn()
            mySettings = objSetBll.GetHospitalSettings

            dtPatientInfo = objPtBll.GetFrontDeskDatatable(appnoCondition)

            ' A Nothing result and an empty table are handled separately. Both clear the grids and
            ' reopen the search panel, but only the empty-table case picks its message from the
            ' criteria used.
            If IsNothing(dtPatientInfo) Then
                grdAppoinment.DataSource = Nothing
                grdAppoinment.DataBind()
                grdDummyAppoinmentSearch.DataSource = Nothing
                grdDummyAppoinmentSearch.DataBind()
                btnDiv.Visible = False
                _genFun.RunScript(Me, "$('#PatientSearch').show();$('#ColumnDiv').hide();", True)
                _genFun.RunScript(Me, "$('#SearchListDiv').hide();", True)
                _genFun.RunScript(Me, "ShowError('Warning','No patient found in given criteria');", False)

            Else
                If dtPatientInfo.Rows.Count = 0 Then
                    dc.ColumnName = "Photo"
                    grdAppoinment.DataSource = Nothing
                    grdAppoinment.DataBind()


                    btnDiv.Visible = False
                    _genFun.RunScript(Me, "$('#PatientSearch').show();$('#ColumnDiv').hide();", True)
                    _genFun.RunScript(Me, "$('#SearchListDiv').hide();", True)


                    ' The booking-date-specific message is shown only when no appointment range
                    ' was typed. In that case the default 7-day window was also applied.
                    If txtFrmAppt.Value.Trim.Length = 0 And txtToAppt.Value.Trim.Length = 0 And txtBokDate.Value.Trim.Length > 0 Then
                        _genFun.RunScript(Me, "ShowError('Warning','No patient found for current booking date');", False)
                        txtPId.Focus()
                    Else
                        _genFun.RunScript(Me, "ShowError('Warning','No patient found in given criteria');", False)
                        txtPId.Focus()
                    End If

                Else
                    ' hidHeight carries a row count from the client. Val returns 0 for non-numeric
                    ' text, so the page size changes only for values above 1. For example, "12"
                    ' sets PageSize to 12, while "" or "1" keep the current size.
                    If Val(hidHeight.Value) > 1 Then
                        grdAppoinment.PageSize = CInt(Val(hidHeight.Value))
                    End If
                    grdAppoinment.DataSource = dtPatientInfo
                    grdAppoinment.DataBind()
                    ''////new row search grid
                    grdDummyAppoinmentSearch.DataSource = dtPatientInfo
                    grdDummyAppoinmentSearch.DataBind()
                    btnDiv.Visible = True
                    ' Clear is disabled while results are shown. btnClear_ServerClick enables it
                    ' again after resetting the form.
                    btnClear.Disabled = True

                    _genFun.RunScript(Me, "$('#PatientSearch').hide();$('#divdemmy').show();  $('#imgViewSearch').show();", True)
                    _genFun.RunScript(Me, "$('#SearchListDiv').show();", True)

                End If
            End If

        Catch ex As Exception
            ' On any failure the table is disposed, the method name and request URL are logged,
            ' and the user sees a generic warning. The grids keep their previous contents.
            dtPatientInfo.Dispose()
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','Failed to search appointment');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every criterion to blank and each dropdown to index 0, which is the empty-valued
    ''' "--Select--" item added in Page_Load. The next search therefore adds no salutation or doctor
    ''' filter.
    ''' </summary>
    Protected Sub btnClear_ServerClick(sender As Object, e As EventArgs) Handles btnClear.ServerClick
        _genFun.RunScript(Me, "$('#SearchListDiv').hide();$('#divdemmy').hide();", True)

        grdAppoinment.DataSource = Nothing
        grdAppoinment.DataBind()

        grdDummyAppoinmentSearch.DataSource = Nothing
        grdDummyAppoinmentSearch.DataBind()
        txtAddress.Value = ""
        txtBokDate.Value = ""
        txtFrmAppt.Value = ""
        txtMobile.Value = ""
        txtPhone.Value = ""
        txtPId.Value = ""
        txtPtName.Value = ""
        txtToAppt.Value = ""
        cmbSalutation.SelectedIndex = 0
        cmbDoctor.SelectedIndex = 0
        chkAptCancelPt.Checked = False
        'Focus PId
        txtPId.Focus()
        btnClear.Disabled = False
        _genFun.RunScript(Me, " $('#DivPatInfo').fadeOut(1000);", False)

    End Sub

    ''' <summary>
    ''' The dropdowns are filled only on the first request and rely on view state afterwards. The
    ''' calendar script is registered on every request, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack = False Then
            txtPId.Focus()
            _genFun.RunScript(Me, "$('#imgViewSearch').hide();", True)
            Dim objSal As New SalutationBLL
            Dim objDoctor As New DoctorBLL
            Dim dttblSal As DataTable
            ' The empty value lets AppointmentSearch skip the doctor and salutation filters,
            ' because it tests for a zero-length value.
            Dim listItem As New ListItem("--Select--", "")
            dttblSal = objSal.RetrieveAsDt
            cmbSalutation.DataSource = dttblSal
            cmbSalutation.DataTextField = "SaAlias"
            cmbSalutation.DataValueField = "SaCode"
            cmbSalutation.DataBind()
            cmbSalutation.Items.Insert(0, listItem)
            dttblSal = objDoctor.GetDatatable("", "", "", "")
            cmbDoctor.DataSource = dttblSal
            cmbDoctor.DataTextField = "DocName"
            cmbDoctor.DataValueField = "DoCode"
            cmbDoctor.DataBind()
            cmbDoctor.Items.Insert(0, listItem)
        End If
        _genFun.RunScript(Me, "calender();", True)


    End Sub

    ''' <summary>
    ''' Both grids move to the same page, and the query is rerun because no rows are stored between
    ''' requests.
    ''' </summary>
    Protected Sub grdAppoinment_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles grdAppoinment.PageIndexChanging
        grdAppoinment.PageIndex = e.NewPageIndex
        grdDummyAppoinmentSearch.PageIndex = e.NewPageIndex
        AppointmentSearch()
    End Sub

    ''' <summary>
    ''' Maps each column-chooser checkbox to a fixed grdAppoinment column index from 1 to 13. Column
    ''' 0 is never changed here. The search is then rerun so the grid is rebound with the new
    ''' visibility.
    ''' </summary>
    Protected Sub btnOK_ServerClick(sender As Object, e As EventArgs) Handles btnOK.ServerClick
        Try
            If chkPtName.Checked = True Then
                grdAppoinment.Columns(2).Visible = True
            Else
                grdAppoinment.Columns(2).Visible = False
            End If

            If chkAptDate.Checked = True Then
                grdAppoinment.Columns(3).Visible = True
            Else
                grdAppoinment.Columns(3).Visible = False
            End If
            If chkPtAdd.Checked = True Then
                grdAppoinment.Columns(4).Visible = True
            Else
                grdAppoinment.Columns(4).Visible = False
            End If


            If chkPtId.Checked = True Then
                grdAppoinment.Columns(1).Visible = True
            Else
                grdAppoinment.Columns(1).Visible = False
            End If
            If chkPtPhone.Checked = True Then
                grdAppoinment.Columns(5).Visible = True
            Else
                grdAppoinment.Columns(5).Visible = False
            End If
            If chkPtMobile.Checked = True Then
                grdAppoinment.Columns(6).Visible = True
            Else
                grdAppoinment.Columns(6).Visible = False
            End If
            If chkPtDoctor.Checked = True Then
                grdAppoinment.Columns(7).Visible = True
            Else
                grdAppoinment.Columns(7).Visible = False

            End If
            If chkBokTime.Checked = True Then
                grdAppoinment.Columns(8).Visible = True
            Else
                grdAppoinment.Columns(8).Visible = False
            End If
            If chkTokenNumber.Checked = True Then
                grdAppoinment.Columns(9).Visible = True
            Else
                grdAppoinment.Columns(9).Visible = False

            End If
            If chkUser.Checked = True Then
                grdAppoinment.Columns(10).Visible = True
            Else
                grdAppoinment.Columns(10).Visible = False
            End If
            If chkRemarks.Checked = True Then
                grdAppoinment.Columns(11).Visible = True
            Else
                grdAppoinment.Columns(11).Visible = False
            End If
            If chkCanceled.Checked = True Then
                grdAppoinment.Columns(12).Visible = True
            Else
                grdAppoinment.Columns(12).Visible = False

            End If
            If chkStandBy.Checked = True Then
                grdAppoinment.Columns(13).Visible = True
            Else
                grdAppoinment.Columns(13).Visible = False

            End If
            ' Any exception from the column indexes or the search is only logged, so the user gets
            ' no warning from this handler.
            AppointmentSearch()
            ShowMessage("")
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends the current result as an HTML table labelled as an Excel file. Paging is turned off
    ''' before the search reruns, so every matching row is rendered rather than only the current
    ''' page.
    ''' </summary>
    Protected Sub btnExportExcel_ServerClick(sender As Object, e As EventArgs) Handles btnExportExcel.ServerClick
        Try
            Response.Clear()
            Response.Buffer = True
            Response.AddHeader("content-disposition", "attachment;filename=AppoinmentSearchResult.xls")
            Response.Charset = ""
            Response.ContentType = "application/vnd.ms-excel"
            Dim sw As New StringWriter()
            Dim hw As New HtmlTextWriter(sw)
            grdAppoinment.AllowPaging = False
            AppointmentSearch()
            ' Rendering a GridView outside the page form normally raises an error. The empty
            ' VerifyRenderingInServerForm override below lets this call succeed.
            grdAppoinment.RenderControl(hw)

            Response.Output.Write(sw.ToString())
            Response.Flush()
            ' Response.End ends the request by raising ThreadAbortException. The catch below
            ' rethrows it so a normal export is not logged as a failure.
            Response.End()
        Catch ex As System.Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Left empty so that RenderControl in btnExportExcel_ServerClick can render grdAppoinment into
    ''' a StringWriter without the check that it sits inside a server form.
    ''' </summary>
    Public Overloads Overrides Sub VerifyRenderingInServerForm(ByVal control As Control)
    End Sub

End Class
