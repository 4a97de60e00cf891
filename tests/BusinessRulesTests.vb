Imports Cylaza.Mediware.CAS.Core

' The rules in the business classes that the page's jobs rest on, against the sample database.
Public Class BusinessRulesTests
    ''' <summary>
    ''' Gives today plus offset days as dd/MM/yyyy text in the invariant culture: Day(-3) is three
    ''' days before today, day first.
    ''' </summary>
    Private Shared Function Day(offset As Integer) As String
        Return Date.Today.AddDays(offset).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The expected forms rest on the sample settings giving prefix PT and six digits. "42" is
    ''' padded to 000042 with PT in front. Text holding letters is only trimmed and upper-cased, so
    ''' " pt000042 " also becomes PT000042.
    ''' </summary>
    <Theory>
    <InlineData("42", "PT000042")>
    <InlineData("PT000042", "PT000042")>
    <InlineData(" pt000042 ", "PT000042")>
    Public Sub PatientNumberConvert_gives_the_stored_form(typed As String, stored As String)
        Assert.Equal(stored, New PatientBLL().PatientNumberConvert(typed))
    End Sub

    <Fact>
    Public Sub ConvertToDate_parses_only_the_exact_format()
        Dim gen As New GenFunction
        ' The value starts on an unrelated day. The first assert then proves it was overwritten,
        ' and the last proves that the failed parses left it untouched.
        Dim value As Date = #1/2/2003#
        Assert.True(gen.ConvertToDate("09/12/2026", value, "dd/MM/yyyy"))
        ' Visual Basic date literals are month first, so this is the ninth day of the twelfth
        ' month, the same day that "09/12/2026" names in dd/MM/yyyy.
        Assert.Equal(#12/9/2026#, value)
        Assert.False(gen.ConvertToDate("", value, "dd/MM/yyyy"))
        Assert.False(gen.ConvertToDate("2026-12-10", value, "dd/MM/yyyy"))
        Assert.Equal(#12/9/2026#, value)
    End Sub

    <Fact>
    Public Sub GetFrontDeskDatatable_applies_the_page_conditions()
        Dim bll As New PatientBLL
        ' The condition begins with AND because it is appended directly after WHERE 1=1.
        Dim dt As DataTable = bll.GetFrontDeskDatatable("AND UPPER(C.PTC_NAME) LIKE '%JOHN%'")
        ' The column names and their order come from the aliases in the SELECT list.
        Assert.Equal({"PtNo", "Salutation", "PtFullName", "APPOINMENTDATE", "ADDRESS", "PtAddress1", "PtPhone", "PtMobile",
                      "DOCTORNAME", "BOOKINGDATE", "TOKEN", "USC_NAME", "PtAlertRemarks", "CANCELED", "STANDBY"},
                     dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal(3, dt.Rows.Count)
        Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("John Mathew", r("PtFullName")))
        Assert.Equal("12 Park Street, Kochi", dt.Rows(0)("ADDRESS"))

        Assert.All(bll.GetFrontDeskDatatable("AND D.DO_CODE = 'D01'  ").Rows.Cast(Of DataRow), Sub(r) Assert.Equal("Anita Rao", r("DOCTORNAME")))
        ' BETWEEN includes both ends, so the range covers four days, from three days ago through
        ' today; the sample data holds seven appointments in that range.
        Dim range As String = "and TRUNC (C.PTD_DATE) BETWEEN TO_DATE ('" & Day(-3) & "',  'dd/MM/yyyy')  And TO_DATE ('" & Day(0) & "',  'dd/MM/yyyy')"
        Assert.Equal(7, bll.GetFrontDeskDatatable(range).Rows.Count)
        Dim cancelled As DataTable = bll.GetFrontDeskDatatable("AND C.ADC_CANCEL='Y'")
        ' Single also asserts that exactly one appointment is cancelled.
        Assert.Equal("PT000044", cancelled.Rows.Cast(Of DataRow).Single()("PtNo"))
        Assert.Equal("Cancelled", cancelled.Rows(0)("CANCELED"))
    End Sub

    <Fact>
    Public Sub DoctorBLL_narrows_by_each_filter()
        Dim bll As New DoctorBLL
        Dim names = Function(dt As DataTable) dt.Rows.Cast(Of DataRow).Select(Function(r) r("DocName").ToString()).ToArray()
        ' With every filter empty, no condition is added, and all three doctors come back sorted
        ' by name.
        Assert.Equal({"Anita Rao", "Meera Nair", "Vikram Shah"}, names(bll.GetDatatable("", "", "", "")))
        Assert.Equal({"Vikram Shah"}, names(bll.GetDatatable("D02", "", "", "")))
        Assert.Equal({"Meera Nair"}, names(bll.GetDatatable("", "meera", "", "")))
        ' Department is an exact match and can select more than one doctor.
        Assert.Equal({"Anita Rao", "Meera Nair"}, names(bll.GetDatatable("", "", "Medicine", "")))
        Assert.Equal({"Vikram Shah"}, names(bll.GetDatatable("", "", "", "Orthopaedics")))
    End Sub
End Class
