' Each of the page's jobs as a user runs it: the form posted to the started site as the browser posts it.
Public Class PageJobsTests
    ''' <summary>
    ''' Same as the business tests: today plus offset days as dd/MM/yyyy text.
    ''' </summary>
    Private Shared Function Day(offset As Integer) As String
        Return Date.Today.AddDays(offset).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ' The fields the browser sends from the page as it opens (column boxes as they start), changed by pairs.
    Private Shared Function Form(ParamArray pairs() As String) As Dictionary(Of String, String)
        ' Every text box and list starts empty, and the seven column boxes start checked ("on").
        ' Pairs then override them. A Nothing value removes the field, as a browser sends no field
        ' for an unchecked box: Form("chkPtAdd", Nothing) drops the address column.
        Dim fields As New Dictionary(Of String, String)
        For Each name In {"hidHeight", "txtPId", "txtPtName", "txtMobile", "cmbSalutation", "txtAddress", "txtFrmAppt", "txtToAppt", "cmbDoctor", "txtBokDate", "txtPhone"}
            fields(name) = ""
        Next
        For Each name In {"chkPtName", "chkPtId", "chkPtAdd", "chkAptDate", "chkPtPhone", "chkPtMobile", "chkPtDoctor"}
            fields(name) = "on"
        Next
        ' Pairs are read as name and value, so their count must be even. An empty name, as in
        ' Search_warns' first row, adds a field whose name is empty.
        For i As Integer = 0 To pairs.Length - 1 Step 2
            If pairs(i + 1) Is Nothing Then fields.Remove(pairs(i)) Else fields(pairs(i)) = pairs(i + 1)
        Next
        Return fields
    End Function

    ''' <summary>
    ''' Returns the option texts of the list whose tag starts with that name, in page order.
    ''' </summary>
    Private Shared Function Options(html As String, id As String) As String()
        Dim list As String = Regex.Match(html, "<select name=""" & id & """.*?</select>", RegexOptions.Singleline).Value
        Return Regex.Matches(list, "<option[^>]*>([^<]*)</option>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    <Fact>
    Public Sub Open_fills_salutations_and_doctors()
        ' Opening the page alone must fill both lists, each headed by --Select--.
        Dim html As String = New PageClient().Open()
        Assert.Equal({"--Select--", "Mr.", "Mrs.", "Ms.", "Master"}, Options(html, "cmbSalutation"))
        Assert.Equal({"--Select--", "Anita Rao", "Meera Nair", "Vikram Shah"}, Options(html, "cmbDoctor"))
    End Sub

    ''' <summary>
    ''' Each row sets one field and lists the expected patient numbers in grid order. Date fields
    ''' hold day offsets from today; cmbSalutation and cmbDoctor hold codes; chkAptCancelPt "on"
    ''' finds the cancelled appointment only.
    ''' </summary>
    <Theory>
    <InlineData("txtPId", "42", "PT000042,PT000042")>
    <InlineData("txtPtName", "sara", "PT000043,PT000043")>
    <InlineData("txtMobile", "9847000045", "PT000045,PT000045")>
    <InlineData("txtPhone", "0474", "PT000046,PT000046")>
    <InlineData("cmbSalutation", "3", "PT000044,PT000044")>
    <InlineData("txtAddress", "lake", "PT000043,PT000043")>
    <InlineData("txtBokDate", "-5", "PT000045,PT000046,PT000042")>
    <InlineData("cmbDoctor", "D02", "PT000043,PT000046,PT000044")>
    <InlineData("chkAptCancelPt", "on", "PT000044")>
    <InlineData("txtFrmAppt", "-1", "PT000043,PT000044,PT000045,PT000046")>
    Public Sub Search_finds_appointments_by_each_criterion(field As String, value As String, patients As String)
        ' Field names holding "Dat" or "Appt" (txtBokDate, txtFrmAppt) take an offset: "-5"
        ' becomes the date five days ago as dd/MM/yyyy text.
        If field.Contains("Dat") OrElse field.Contains("Appt") Then value = Day(CInt(value))
        Dim client As New PageClient
        client.Open()
        Dim parts = client.Post("btnAppoinmentSearch", Form(field, value))
        Dim rows = PageClient.Rows(PageClient.Panel(parts))
        ' Cell 1 is the patient number; cell 0 is the serial number, which must run 1, 2, 3 and
        ' on; cell 7 is the doctor with "Dr. " in front.
        Assert.Equal(patients.Split(","c), rows.Select(Function(r) r(1)))
        Assert.Equal(Enumerable.Range(1, rows.Count).Select(Function(i) i.ToString()), rows.Select(Function(r) r(0)))
        Assert.All(rows, Sub(r) Assert.StartsWith("Dr. ", r(7)))
        ' A successful search shows the result list and registers no warning.
        Assert.Contains("$('#SearchListDiv').show();", PageClient.Scripts(parts))
        Assert.DoesNotContain("ShowError", PageClient.Scripts(parts))
        ' Searching by "42" must show Mr. John Mathew and put the stored form PT000042 back into
        ' the id box.
        If field = "txtPId" Then
            Assert.Equal("Mr. John Mathew", rows(0)(2))
            Assert.Contains("value=""PT000042""", PageClient.Panel(parts))
        End If
    End Sub

    ''' <summary>
    ''' Each row gives up to two fields and the exact warning text, including any trailing space.
    ''' The second field, when given, is always a date offset. An id ending in a quote must produce
    ''' the plain no-result warning.
    ''' </summary>
    <Theory>
    <InlineData("", "", "", "", "Please enter atleast one criteria ")>
    <InlineData("txtFrmAppt", "-1", "txtToAppt", "-3", "Appointment from date should be less than appointment to date.")>
    <InlineData("txtToAppt", "-3", "", "", "Please select a valid from date ")>
    <InlineData("txtPtName", "nobody", "", "", "No patient found in given criteria")>
    <InlineData("txtPId", "42'", "", "", "No patient found in given criteria")>
    <InlineData("txtBokDate", "-30", "", "", "No patient found for current booking date")>
    Public Sub Search_warns(field1 As String, value1 As String, field2 As String, value2 As String, warning As String)
        If field1.Contains("Appt") OrElse field1.Contains("Dat") Then value1 = Day(CInt(value1))
        ' field2 is only ever a date box, so its value is always an offset.
        If field2 <> "" Then value2 = Day(CInt(value2))
        Dim client As New PageClient
        client.Open()
        Dim parts = client.Post("btnAppoinmentSearch", Form(field1, value1, field2, value2))
        Assert.Contains("ShowError('Warning','" & warning & "');", PageClient.Scripts(parts))
        ' What was typed comes back inside a closed script string.
        Assert.DoesNotMatch("\.val\('[^']*'[^)]", PageClient.Scripts(parts))
        ' A warning leaves the grid without data rows.
        Assert.Empty(PageClient.Rows(PageClient.Panel(parts)))
    End Sub

    <Fact>
    Public Sub Pager_shows_the_next_rows_in_pages_of_hidHeight()
        Dim client As New PageClient
        client.Open()
        Dim fields = Form("txtFrmAppt", Day(-7), "hidHeight", "4")
        ' The first page shows four rows.
        Assert.Equal({"1", "2", "3", "4"}, PageClient.Rows(PageClient.Panel(client.Post("btnAppoinmentSearch", fields))).Select(Function(r) r(0)))
        ' Mono numbers each page's rows from 1 (DataItemIndex counts within the page).
        Assert.Equal({"PT000045", "PT000046"}, PageClient.Rows(PageClient.Panel(client.Post("grdAppoinment", fields, "Page$3"))).Select(Function(r) r(1)))
    End Sub

    <Fact>
    Public Sub OK_shows_the_checked_columns_only()
        Dim client As New PageClient
        client.Open()
        Dim fields = Form("txtPtName", "john", "chkPtAdd", Nothing, "chkBokTime", "on")
        client.Post("btnAppoinmentSearch", fields)
        ' OK is posted with the same fields after a search, so the grid is rebuilt with the chosen
        ' columns.
        Dim panel As String = PageClient.Panel(client.Post("btnOK", fields))
        Dim headers = Regex.Matches(panel, "<th[^>]*>([^<]*)</th>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
        Assert.Equal({"Sl#", "Patient ID", " Patient Name", "Appointment Time", "Phone", "Mobile", "Doctor", "Booking Time"}, headers)
        Assert.Equal(2, PageClient.Rows(panel).Count)
    End Sub

    <Fact>
    Public Sub Export_sends_every_row_as_an_xls_attachment()
        Dim client As New PageClient
        client.Open()
        Dim fields = Form("txtFrmAppt", Day(-7), "hidHeight", "4")
        client.Post("btnAppoinmentSearch", fields)
        ' Export is posted as a full postback because the answer is a file, not a delta; item
        ' (0)(2) is that body.
        Dim body As String = client.Post("btnExportExcel", fields, partialPostback:=False)(0)(2)
        Assert.Equal("attachment;filename=AppoinmentSearchResult.xls", client.ResponseHeaders("content-disposition"))
        Assert.Equal("application/vnd.ms-excel", client.ResponseHeaders("Content-Type"))
        ' All ten rows are exported, though the page size is four.
        Assert.Equal(10, PageClient.Rows(body).Count)
        Assert.StartsWith("<div>", body.Trim())
        Assert.EndsWith("</div>", body.Trim())
    End Sub

    <Fact>
    Public Sub Clear_empties_the_boxes_and_the_results()
        Dim client As New PageClient
        client.Open()
        ' The fields posted with Clear still hold a name, a doctor, a date and the cancelled box.
        ' Clear must drop the grid, reset every box and the doctor list to --Select--, and hide
        ' the result list.
        Dim fields = Form("txtPtName", "john", "cmbDoctor", "D01", "txtFrmAppt", Day(-7), "chkAptCancelPt", "on")
        client.Post("btnAppoinmentSearch", Form("txtPtName", "john"))
        Dim parts = client.Post("btnClear", fields)
        Dim panel As String = PageClient.Panel(parts)
        Assert.DoesNotContain("grdAppoinment", panel)
        Assert.DoesNotContain("john", panel)
        Assert.DoesNotContain("checked", Regex.Match(panel, "<input name=""chkAptCancelPt""[^>]*>").Value)
        Assert.Contains("<option selected=""selected"" value="""">--Select--</option>", Regex.Match(panel, "<select name=""cmbDoctor"".*?</select>", RegexOptions.Singleline).Value)
        Assert.Contains("$('#SearchListDiv').hide();", PageClient.Scripts(parts))
    End Sub
End Class
