''' <summary>
''' These tests check what the settlement page shows when it first loads for a signed-in user: the
''' counter chosen, the bank, swipe-machine and payment-type lists, the default dates and the title
''' for each mode. They also cover the counter dialog, which the page's script fetches through the
''' SelectCounter page method and confirms through SetSessionValues, so that a later page load shows
''' the chosen counter. Each test uses its own hospital codes in the shared Site database, and any
''' hospital-wide flag that a test sets is restored afterwards.
''' </summary>
<Collection("Site")>
Public Class OpenPageTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub OpensWithTheCounterBanksSwipeMachinesPaymentTypesAndTodaysDates()
        ' The hospital has exactly one counter, so the page is expected to take it without asking.
        site.Sql("INSERT INTO COUNTER VALUES ('OC1', 'Front Desk', 'OPEN1'); INSERT INTO BANK VALUES ('OBK1', 'City Bank', 'OPEN1');
                  INSERT INTO SWIPEMACHINE VALUES ('OSW1', 'Desk Swipe', 'OBK1'); INSERT INTO BANKPAYMENT VALUES ('OBP1', 'Online Transfer', 'N')")
        Dim page As Browser = New Browser(site, "OPENER", "OPEN1").Open()
        Assert.Equal("Counter : Front Desk", page.Text("lblCounter"))
        Assert.Equal("OC1", page.Value("hdnCounterCode"))
        Assert.Contains("<option value=""OBK1"">City Bank</option>", page.Html)
        ' A swipe machine's option value joins its bank code and its machine code with a comma.
        Assert.Contains("<option value=""OBK1,OSW1"">Desk Swipe</option>", page.Html)
        Assert.Contains("<option value=""OBP1"">Online Transfer</option>", page.Html)
        Assert.Equal(Shown(0, months:=-6), page.Value("txtRFDate"))
        Assert.Equal(Shown(0), page.Value("txtRTDate"))
        Assert.Equal(Shown(0), page.Value("txtRecDate"))
        Assert.Equal("Credit Bill Settlement", page.Text("divtitle"))
        ' The page's script is handed the admission date under its own name.
        Assert.Contains("&AdmitDate=' + '2026-12-01", New Browser(site, "OPENER", "OPEN1").Open("?DoCode=DR7&AdmitDate=2026-12-01").Html)
    End Sub

    <Fact>
    Public Sub AsksForACounterWhenTheHospitalHasSeveral()
        ' Two counters for one hospital mean the page cannot choose one itself.
        site.Sql("INSERT INTO COUNTER VALUES ('OC2', 'Desk A', 'OPEN2'), ('OC3', 'Desk B', 'OPEN2')")
        Dim page As Browser = New Browser(site, "OPENER", "OPEN2").Open()
        ' The page emits a script call that opens the counter dialog for the hospital.
        Assert.Contains("SelectCounter('OPEN2');", page.Html)
        Assert.Equal("Select Counter", page.Text("lblCounter"))
    End Sub

    <Fact>
    Public Sub ModeWIsTheBatchWiseWriteoffEntry()
        Dim page As Browser = New Browser(site).Open("?Mode=W")
        Assert.Equal("Batch Wise Writeoff Entry", page.Text("divtitle"))
        ' In write-off mode no receipt number box is rendered, so Value returns Nothing.
        Assert.Null(page.Value("txtRecNo"))
    End Sub

    <Fact>
    Public Sub WithoutASessionTheBrowserLandsOnTheErrorForm()
        ' Passing Nothing skips the sign-in request, so the session holds no user.
        Dim page As Browser = New Browser(site, Nothing).Open()
        Assert.Equal("/ErrorForm.aspx", page.Address.AbsolutePath)
        Assert.Equal("Session Expired.", page.Text("divMessage"))
    End Sub

    <Fact>
    Public Sub SelectCounterListsTheHospitalsCountersAndSetSessionValuesKeepsTheChoice()
        site.Sql("INSERT INTO COUNTER VALUES ('OC4', 'Desk C', 'OPEN3'), ('OC5', 'Desk D', 'OPEN3'), ('OC6', 'Elsewhere', 'OPEN4')")
        Dim page As New Browser(site, "OPENER", "OPEN3")
        Dim dialog As String = page.PageMethod("SelectCounter", "{""sMhCode"":""OPEN3""}")
        Assert.Contains("value=\u0027OC4\u0027\u003eDesk C", dialog)
        Assert.Contains("value=\u0027OC5\u0027\u003eDesk D", dialog)
        ' OC6 belongs to another hospital and must not be offered.
        Assert.DoesNotContain("OC6", dialog)
        ' The counter choice is stored in the same cookie session that the next Open uses.
        page.PageMethod("SetSessionValues", "{""CCodetext"":""Desk D"",""CCode"":""OC5"",""HCode"":""OPEN3""}")
        page.Open()
        Assert.Equal("Counter : Desk D", page.Text("lblCounter"))
        Assert.Equal("OC5", page.Value("hdnCounterCode"))
        ' Where several hospitals share the program, the dialog offers them too, the given one chosen.
        site.Sql("INSERT INTO MULTIHOSPITAL VALUES ('OPEN3', 'North Wing', 'N'), ('OPEN4', 'South Wing', 'N'); UPDATE HOSPITAL SET HS_MULTIHOSP = 'Y'")
        ' HS_MULTIHOSP is set for every hospital in the shared database, so the Finally block puts
        ' it back even if an assertion fails.
        Try
            dialog = page.PageMethod("SelectCounter", "{""sMhCode"":""OPEN3""}")
            Assert.Contains("value=\u0027OPEN3\u0027 selected \u003eNorth Wing", dialog)
            Assert.Contains("value=\u0027OPEN4\u0027\u003eSouth Wing", dialog)
            Assert.Contains("value=\u0027OC5\u0027\u003eDesk D", dialog)
        Finally
            site.Sql("UPDATE HOSPITAL SET HS_MULTIHOSP = 'N'")
        End Try
    End Sub

End Class
