''' <summary>
''' The jobs of Form1: the schedule, its rules, the mode, the CSV export and printing.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' With 10,000 at 12 % over one year the schedule has 12 months at 1 % a month, so the first
    ''' month's interest is 10,000 × 0.01 = 100.00 and the fixed payment is 888.49.
    ''' </summary>
    <Fact>
    Public Sub CalculateGivesTheAnnuitySchedule()
        Using form = ShowForm("1")
            Dim items = Rows(form)
            Assert.Equal(12, items.Count)
            Assert.Equal("888.49", items(0).SubItems(2).Text)
            Assert.Equal("100.00", items(0).SubItems(4).Text)
            ' The last month absorbs the rounding of the fixed payment.
            Assert.Equal("0.00", items(11).SubItems(5).Text)
        End Using
    End Sub

    ''' <summary>
    ''' ShowForm with no years leaves every field empty, so the first click has only the amount
    ''' missing; it must set the required error and build no rows.
    ''' </summary>
    <Fact>
    Public Sub AnEmptyAmountIsRequired()
        Using form = ShowForm()
            form.txtRate.Text = "12"
            form.txtYears.Text = "1"
            form.Button1.PerformClick()
            Assert.Equal(R.RequiredError, form.errRequired.GetError(form.txtAmount))
            Assert.Equal(0, Rows(form).Count)

            ' Filling the amount and clicking again must clear the error and build the full
            ' 12-month list.
            form.txtAmount.Text = "10000"
            form.Button1.PerformClick()
            Assert.Equal(String.Empty, form.errRequired.GetError(form.txtAmount))
            Assert.Equal(12, Rows(form).Count)
        End Using
    End Sub

    ''' <summary>
    ''' Checking the box enables the tax saving field, and once enabled an empty value counts as
    ''' missing.
    ''' </summary>
    <Fact>
    Public Sub TheTaxSavingIsAPercentOfTheInterest()
        Using form = ShowForm("1")
            form.chkTaxSave.Checked = True
            Assert.True(form.txtTaxSaving.Enabled)
            form.Button1.PerformClick()
            Assert.Equal(R.RequiredError, form.errRequired.GetError(form.txtTaxSaving))

            ' 13 % of the first month's interest of 100.00 is 13.00, and the payment less that
            ' saving is 888.49 − 13.00 = 875.49.
            form.txtTaxSaving.Text = "13"
            form.Button1.PerformClick()
            Assert.Equal("13.00", Rows(form)(0).SubItems(6).Text)
            Assert.Equal("875.49", Rows(form)(0).SubItems(7).Text)
        End Using
    End Sub

    ''' <summary>
    ''' The form loads in Mono mode, and each link click flips both the module's mode and the window
    ''' title.
    ''' </summary>
    <Fact>
    Public Sub TheLinkSwitchesTheModeAndTheTitle()
        Using form = ShowForm()
            Assert.Equal(R.MonoApplicationTitle, form.Text)
            ClickLink(form)
            Assert.Equal(R.ApplicationTitle, form.Text)
            Assert.False(MyExtensions.IsMono)
            ClickLink(form)
            Assert.Equal(R.MonoApplicationTitle, form.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Mono mode exports only the first five months and shows a different message than a full
    ''' export.
    ''' </summary>
    <Theory>
    <InlineData(False, "12")>
    <InlineData(True, "5")>
    Public Sub ExcelWritesTheScheduleAsCsv(ByVal mono As Boolean, ByVal lastMonth As String)
        Using form = ShowForm("1")
            If Not mono Then ClickLink(form)
            ' A fresh GUID name keeps each run from reusing an earlier file.
            Dim csvPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")

            Dim messages = ClickAndAnswer(form, form.Button2, csvPath)

            Assert.Equal({If(mono, R.MsgBoxCsvFileData, R.MsgBoxXlsExcelByColl)}, messages)
            Dim lines = File.ReadAllLines(csvPath)
            File.Delete(csvPath)
            ' The file holds one header line plus one line per exported month.
            Assert.Equal(CInt(lastMonth) + 1, lines.Length)
            Assert.StartsWith("Month №" & R.DividerCSVFile & "Loan Balance", lines(0))
            ' The expected line is written with semicolons and then switched to the resource
            ' divider.
            Assert.Equal("1;10,000.00;888.49;788.49;100.00;9,211.51;0.00;888.49".Replace(";", R.DividerCSVFile), lines(1))
            Assert.StartsWith(lastMonth & R.DividerCSVFile, lines.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ExcelReportsAFileThatIsInUse()
        Using form = ShowForm("1")
            Dim csvPath = Path.GetTempFileName()
            ' Opening with FileShare.None keeps the file locked, so the export cannot write it and
            ' its last message must name the path.
            Using inUse As New FileStream(csvPath, FileMode.Open, FileAccess.Read, FileShare.None)
                Dim messages = ClickAndAnswer(form, form.Button2, csvPath)
                Assert.Contains(csvPath, messages.Last())
            End Using
            File.Delete(csvPath)
        End Using
    End Sub

    ''' <summary>
    ''' With no schedule, both buttons must show their error messages, no page may be queried and no
    ''' file may be written.
    ''' </summary>
    <Fact>
    Public Sub PrintAndExcelNeedASchedule()
        Using form = ShowForm()
            Dim firstMonths As New List(Of String)
            RouteToPreview(form, firstMonths)
            Assert.Equal({R.MsgBoxPrintErrorInfo}, ClickAndAnswer(form, form.btnPrint))
            Assert.Empty(firstMonths)
            Dim csvPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
            Assert.Equal({R.MsgBoxXlsErrorInfo}, ClickAndAnswer(form, form.Button2, csvPath))
            Assert.False(File.Exists(csvPath))
        End Using
    End Sub

    ''' <summary>
    ''' A Letter page holds the header and 40 months; the rest go on a second page that starts with
    ''' the header again.
    ''' </summary>
    <Theory>
    <InlineData("5", 22)>
    <InlineData("3.5", 4)>
    Public Sub PrintBreaksThePageAfterFortyMonths(ByVal years As String, ByVal lastSlot As Integer)
        ' Five years gives 60 months, leaving 20 for page two in slots 3 to 22. Three and a half
        ' years gives 42 months, leaving two in slots 3 and 4.
        Using form = ShowForm(years)
            ClickLink(form)
            Dim firstMonths As New List(Of String)
            Dim preview = RouteToPreview(form, firstMonths)

            ' Outside Mono mode a full print shows no message box.
            Assert.Empty(ClickAndAnswer(form, form.btnPrint))

            Dim pages = preview.GetPreviewPageInfo()
            Assert.Equal({"1", "41"}, firstMonths)
            ' The page size is in hundredths of an inch, so 850 × 1100 is a Letter page.
            Assert.Equal(New Size(850, 1100), pages(0).PhysicalSize)
            ' Every cell of a row holds its value: the header, month 40 and the last month.
            Assert.True(HasInk(pages(1), 8, 1))
            ' On page one, month m sits in slot m + 2, so month 40 is in slot 42.
            Assert.True(HasInk(pages(0), 8, 42))
            Assert.True(HasInk(pages(1), 8, lastSlot))
            Assert.False(HasInk(pages(1), 1, lastSlot + 1))
        End Using
    End Sub

    ''' <summary>
    ''' Mono mode warns with a message and still prints one page. Month 5 lands in slot 7, and slot
    ''' 8 must stay blank.
    ''' </summary>
    <Fact>
    Public Sub MonoModePrintsTheHeaderAndFiveMonths()
        Using form = ShowForm("1")
            Dim firstMonths As New List(Of String)
            Dim preview = RouteToPreview(form, firstMonths)

            Assert.Equal({R.MsgBoxNotAvaliable}, ClickAndAnswer(form, form.btnPrint))

            Dim page = Assert.Single(preview.GetPreviewPageInfo())
            Assert.True(HasInk(page, 8, 7))
            Assert.False(HasInk(page, 1, 8))
        End Using
    End Sub

End Class
