' Computes a fixed monthly annuity payment from a loan amount, a yearly rate, a term in years and
' an optional tax-saving percent, then fills a list view with a month-by-month schedule.
' Button1_Click validates the inputs and converts them to a monthly rate and a month count for
' calculatePayable, which takes the payment from calculate and walks the balance down to zero.
' Printing and CSV export both read the list view: btnPrint_Click flattens headers and rows into
' newline-joined text blocks for the print document, and the PrintPage handler draws those blocks
' as a grid, paging by removing printed blocks. A mode flag held by MyExtensions is read at load
' and toggled by the link label; when it is set, printing stops after five rows, export stops
' after month five, and the window title changes.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Collections.ObjectModel

Public Class Form1
    Dim canCalculate As Boolean = True

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Val returns 0 for empty or non-numeric text, so such text counts as missing here. Fields
        ' are checked in order, and only the first failing field is flagged and focused.
        If Val(txtAmount.Text) = 0 Then
            errRequired.SetError(txtAmount, My.Resources.RequiredError)
            txtAmount.Focus()
            Exit Sub
        Else
            errRequired.SetError(txtAmount, String.Empty)
        End If

        If Val(txtRate.Text) = 0 Then
            errRequired.SetError(txtRate, My.Resources.RequiredError)
            txtRate.Focus()
            Exit Sub
        Else
            errRequired.SetError(txtRate, String.Empty)
        End If

        If Val(txtYears.Text) = 0 Then
            errRequired.SetError(txtYears, My.Resources.RequiredError)
            txtYears.Focus()
            Exit Sub
        Else
            errRequired.SetError(txtYears, String.Empty)
        End If

        ' Tax saving is required only while the box is checked. Clearing it when unchecked makes
        ' Val give 0, so every tax-save cell shows 0.00 and the after-tax amount equals the
        ' payment.
        If Val(txtTaxSaving.Text) = 0 And chkTaxSave.Checked Then
            errRequired.SetError(txtTaxSaving, My.Resources.RequiredError)
            txtTaxSaving.Focus()
            Exit Sub
        Else
            errRequired.SetError(txtTaxSaving, String.Empty)
        End If
        If chkTaxSave.Checked = False Then
            txtTaxSaving.Text = String.Empty
        End If
        ' Converts the yearly percent to a monthly fraction and years to months, e.g. 12 and 1
        ' become 0.01 and 12.
        calculatePayable _
            (Val(txtRate.Text) / 100 / 12,
            Val(txtYears.Text) * 12, Val(txtAmount.Text),
            Val(txtTaxSaving.Text))

    End Sub

    ''' <summary>
    ''' Сalculates loan payment for each month using annuity method
    ''' </summary>
    ''' <param name="interestRate">Interest rate (monthly)</param>
    ''' <param name="numberOfMonths">Number of payment months</param>
    ''' <param name="loanAmount">Original loan amount</param>
    ''' <param name="taxSaveRate">Percent of tax saving (if any)</param>
    ''' <remarks><see cref="calculate"/></remarks>
    Private Sub calculatePayable _
        (ByVal interestRate As Double, ByVal numberOfMonths As Integer,
        ByVal loanAmount As Decimal, ByVal taxSaveRate As Decimal)

        'clear listview
        lvDetails.Items.Clear()

        'declare variables
        Dim interest, totalInt, totalPrincipal, totalPayment, curMonthPayment As Decimal
        Dim monthlyPayment, curMonthTaxSave, curMonthPrincipal As String
        Dim curMonthRemainingBalance, curMonthAfterTax As String
        Dim curMonthInt, curMonthLoanBalance As String
        Dim monthCount As Integer

        ' The payment is computed once and reused for every month except the last.
        curMonthPayment = calculate(interestRate, numberOfMonths, loanAmount)

        monthlyPayment = Format(curMonthPayment, "#,##0.00")
        curMonthLoanBalance = Format(loanAmount, "#,##0.00")

        ' Each pass adds one row and carries the closing balance forward as the next row's opening
        ' balance.
        For monthCount = 1 To numberOfMonths

            ' Interest is charged on the remaining balance and rounded to cents. With 1000 at
            ' 0.01, month 1 gives 10.00 interest, 78.85 principal and a balance of 921.15.
            interest = Math.Round(loanAmount * interestRate, 2)
            ' The last payment is the remaining balance plus interest, so cent rounding from
            ' earlier months is absorbed and the balance ends at exactly 0.00.
            If monthCount = numberOfMonths Then
                curMonthPayment = loanAmount + interest
                monthlyPayment = Format(curMonthPayment, "#,##0.00")
            End If

            totalPrincipal += curMonthPayment - interest
            totalInt += interest
            totalPayment += curMonthPayment

            loanAmount = loanAmount - (curMonthPayment - interest)

            curMonthInt = Format(interest, "#,##0.00")
            curMonthPrincipal = Format(curMonthPayment - interest, "#,##0.00")
            curMonthRemainingBalance = Format(loanAmount, "#,##0.00")

            'tax save
            curMonthTaxSave = Format((interest * taxSaveRate) / 100, "#,##0.00")
            ' Subtracts from the formatted payment text parsed back by CDec, e.g. 88.85 - 2.00 =
            ' 86.85.
            curMonthAfterTax = Format((CDec(monthlyPayment) - CDec(curMonthTaxSave)), "#,##0.00")

            'create new item
            Dim monthItem As ListViewItem = lvDetails.Items.Add(monthCount.ToString)

            With monthItem
                .SubItems.Add(curMonthLoanBalance)
                .SubItems.Add(monthlyPayment)
                .SubItems.Add(curMonthPrincipal)
                .SubItems.Add(curMonthInt)
                .SubItems.Add(curMonthRemainingBalance)
                .SubItems.Add(curMonthTaxSave)
                .SubItems.Add(curMonthAfterTax)
            End With
            curMonthLoanBalance = Format(loanAmount, "#,##0.00")

        Next
    End Sub

    ''' <summary>
    ''' Сalculates loan payment for current month using annuity method</p>
    ''' <pre>
    '''           Interest rate*Original loan amount * (1+Interest rate)^Number of payment months
    ''' Payment = —————————————————————————————————————————————————————————————————————————————————
    '''           ((1+Interest rate)^Number of payment months)-1
    ''' </pre>
    ''' </summary>
    ''' <param name="interestRate">Interest rate (monthly)</param>
    ''' <param name="numberOfMonths">Number of payment months</param>
    ''' <param name="loanAmount">Original loan amount</param>
    ''' <returns>Current month's payment</returns>
    ''' <remarks><see cref="calculatePayable"/></remarks>
    Private Function calculate _
        (ByVal interestRate As Double, ByVal numberOfMonths As Integer,
        ByVal loanAmount As Double) As Decimal

        ' With 1000 at 0.01 over 12 months, 1.01^12 is about 1.126825, giving 11.26825 / 0.126825,
        ' which rounds to 88.85. A zero rate makes the denominator zero; Button1_Click rejects a
        ' zero rate before this is reached.
        Return Math.Round(
            loanAmount * interestRate * ((1 + interestRate) ^ numberOfMonths) /
            (((1 + interestRate) ^ numberOfMonths) - 1), 2)

    End Function

    Private Sub chkTaxSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTaxSave.CheckedChanged
        ' Button1_Click requires this box only while it is enabled through the check box.
        txtTaxSaving.Enabled = chkTaxSave.Checked
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If lvDetails.Items.Count = 0 Then
            MsgBox(My.Resources.MsgBoxPrintErrorInfo, MsgBoxStyle.Information, My.Resources.ApplicationTitle)
            Exit Sub
        End If
        ' When the mode flag is set, printing continues only if the user confirms with OK.
        If MyExtensions.IsMono Then
            If MsgBox(My.Resources.MsgBoxNotAvaliable, MsgBoxStyle.Information Or _
                                 MsgBoxStyle.OkCancel, My.Resources.ApplicationTitle) <> MsgBoxResult.Ok Then
                Exit Sub
            End If

        End If
        If PrintDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        PrintDocumentLabels1.DocumentName = My.Resources.ApplicationTitle
        PrintDocumentLabels1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName

        Dim pageSetup As New Printing.PageSettings
        pageSetup.Margins.Left = 0
        pageSetup.Margins.Right = 0
        pageSetup.Margins.Top = 0
        pageSetup.Margins.Bottom = 0
        ' Paper size is given in hundredths of an inch, so 850 by 1100 is an 8.5 by 11 inch page,
        ' with zero margins.
        pageSetup.PaperSize = New Printing.PaperSize("Letter", 850, 1100)
        PrintDocumentLabels1.DefaultPageSettings = pageSetup

        If Not (PrintDocumentLabels1.PrinterSettings.IsValid) Then
            MsgBox(My.Resources.MsgBoxNotValidPrinter, MsgBoxStyle.Information, My.Resources.ApplicationTitle)
            Exit Sub
        End If

        ' The blocks are rebuilt for each copy because the PrintPage handler removes printed rows
        ' from Data while paging.
        For i As Integer = 1 To PrintDialog1.PrinterSettings.Copies

            ' Block 0 holds the column headers; each later block holds one list row, the month
            ' first and then its subitems, one value per line.
            Dim printData As New Collection(Of String)
            Dim block As New StringBuilder
            For Each col As ColumnHeader In lvDetails.Columns
                block.AppendLine(col.Text)
            Next
            printData.Add(block.ToString)
            For Each item As ListViewItem In lvDetails.Items
                block = New StringBuilder
                For Each SubItem As ListViewItem.ListViewSubItem In item.SubItems
                    block.AppendLine(SubItem.Text)
                Next
                printData.Add(block.ToString)
            Next
            PrintDocumentLabels1.Data = printData
            PrintDocumentLabels1.Print()
        Next

    End Sub

    Private Sub PrintDocumentLabels1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentLabels1.PrintPage
        ' Each block becomes one table row. Each value in a block becomes one cell, placed left to
        ' right at 85 units per cell.
        Dim data As Collection(Of String) = DirectCast(sender, PrintDocumentLabels).Data
        Dim column, pagerow As Integer
        column = 0
        pagerow = 1

        For Each item As String In data
            Dim row As Integer = 1
            ' Splitting on CR and LF separately yields empty pieces between them, which the length
            ' check below skips.
            For Each subItem As String In item.Split(ControlChars.CrLf.ToCharArray)
                Dim value = subItem.Replace(vbTab, String.Empty).Trim
                If value.Length = 0 Then
                    Continue For
                End If
                Using titleFont As New System.Drawing.Font(My.Resources.PaintFontFamily, 11)
                    ' A summary of the current input boxes is drawn at the top of the page, above
                    ' the table.
                    e.Graphics.DrawString(My.Resources.PrintLoanAmount & txtAmount.Text & My.Resources.PrintRate &
                                 txtRate.Text & My.Resources.PrintNumberOfMonths &
                                 txtYears.Text & My.Resources.PrintTaxSavings & If(chkTaxSave.Checked, My.Resources.PrintTaxSavingsAmount & txtTaxSaving.Text, String.Empty), titleFont, System.Drawing.Brushes.Black, 85, 15)
                End Using

                Dim fmt As StringFormat = New StringFormat
                ' The header row is 50 units tall with a gray fill and bold text, twice the height
                ' of a data row. That is why pagerow skips a step after it.
                If pagerow = 1 Then
                    Dim bg As System.Drawing.RectangleF = New System.Drawing.RectangleF(row * 85, 15 + (pagerow * 25), 85, 50)
                    Dim rec As System.Drawing.RectangleF = New System.Drawing.RectangleF(row * 85, 15 + (pagerow * 25) + 10, 85, 50)
                    fmt.Alignment = System.Drawing.StringAlignment.Far

                    e.Graphics.FillRectangle(System.Drawing.Brushes.LightGray, bg)
                    Using headerFont As New System.Drawing.Font(My.Resources.PaintFontFamily, 9, FontStyle.Bold)
                        e.Graphics.DrawString(value, headerFont, System.Drawing.Brushes.Black, rec, fmt)
                    End Using
                    e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Round(bg))
                Else
                    Dim bg As System.Drawing.RectangleF = New System.Drawing.RectangleF(row * 85, 15 + (pagerow * 25), 85, 25)
                    Dim rec As System.Drawing.RectangleF = New System.Drawing.RectangleF(row * 85 - 5, 15 + (pagerow * 25) + 5, 85, 25)
                    fmt.Alignment = System.Drawing.StringAlignment.Far

                    Using cellFont As New System.Drawing.Font(My.Resources.PaintFontFamily, 9)
                        e.Graphics.DrawString(value, cellFont, System.Drawing.Brushes.Black, rec, fmt)
                    End Using
                    e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Round(bg))
                End If
                row += 1
            Next
            ' After the header pagerow becomes 3, so data rows start at y 90 and each row moves
            ' down 25.
            If pagerow = 1 Then
                pagerow += 1
            End If
            pagerow += 1

            ' When the mode flag is set, output stops once pagerow passes 7, which leaves the
            ' header and five data rows. HasMorePages stays false, so the job ends.
            If MyExtensions.IsMono And pagerow > 7 Then
                Exit Sub
            End If
            ' A page holds the header block plus 40 rows (pagerow 3 to 42). When blocks remain after
            ' these 41, the printed rows are removed from index 1 on, keeping the header at index 0,
            ' so the next page starts with the header and the remaining rows.
            If pagerow = 43 And data.Count > 41 Then
                ' With 60 months the collection holds 61 blocks. Page one prints the header and
                ' months 1 to 40, and 40 removals leave the header and months 41 to 60 for the
                ' next page.
                For i As Byte = 1 To 40
                    data.RemoveAt(1)
                Next
                ' Printing raises this handler again for the next page, which starts over at
                ' pagerow 1 and draws the header.
                e.HasMorePages = True
                Exit Sub
            End If
        Next
    End Sub


    Private Sub btnXLSExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If lvDetails.Items.Count = 0 Then
            MsgBox(My.Resources.MsgBoxXlsErrorInfo, MsgBoxStyle.Information, My.Resources.ApplicationTitle)
            Exit Sub
        End If
        ' The file is written from the list view contents, not recalculated, so it matches what is
        ' on screen.
        Dim saveCsv As New SaveFileDialog
        saveCsv.Filter = My.Resources.SaveFileDialogFilter
        If saveCsv.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim csvWriter As StreamWriter = Nothing
            Try
                ' The second argument False overwrites an existing file instead of appending to
                ' it.
                csvWriter = New StreamWriter(saveCsv.FileName, False)
                Dim line As New StringBuilder
                For Each col As ColumnHeader In lvDetails.Columns
                    line.Append(col.Text & My.Resources.DividerCSVFile)
                Next
                ' Each value is followed by the divider, and dropping the last character removes
                ' the trailing divider when the divider is a single character.
                csvWriter.WriteLine(line.ToString.Substring(0, line.ToString.Length - 1))
                For Each item As ListViewItem In lvDetails.Items
                    line = New StringBuilder
                    For Each SubItem As ListViewItem.ListViewSubItem In item.SubItems
                        line.Append(SubItem.Text & My.Resources.DividerCSVFile)
                    Next
                    csvWriter.WriteLine(line.ToString.Substring(0, line.ToString.Length - 1))
                    ' When the mode flag is set, export stops after the row whose month number is
                    ' 5.
                    If MyExtensions.IsMono And Val(item.SubItems(0).Text) >= 5 Then
                        Exit For
                    End If
                Next
                ' The file is closed before the message box is shown. The Catch block closes it
                ' only if the writer was created.
                csvWriter.Close()
                If MyExtensions.IsMono Then
                    MsgBox(My.Resources.MsgBoxCsvFileData, MsgBoxStyle.Information, My.Resources.ApplicationTitle)
                Else
                    MsgBox(My.Resources.MsgBoxXlsExcelByColl, MsgBoxStyle.Information, My.Resources.MessageBoxLicenseCaption)
                End If
            Catch ex As Exception
                ' ошибка
                csvWriter?.Close()
                MsgBox(ex.Message, MsgBoxStyle.Information, My.Resources.ApplicationTitle)
            End Try
        End If
    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked


        ' After the flag is toggled, the window title is updated to match it.
        MyExtensions.ChangeMode()
        If MyExtensions.IsMono Then
            Me.Text = My.Resources.MonoApplicationTitle
        Else
            Me.Text = My.Resources.ApplicationTitle
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the saved mode first, then calls SetMode(True), and the title is chosen from the
        ' flag that results.
        MyExtensions.ReadMode(My.Resources.MonoApplicationTitle)
        MyExtensions.SetMode(True)
        If MyExtensions.IsMono Then
            Me.Text = My.Resources.MonoApplicationTitle
        Else
            Me.Text = My.Resources.ApplicationTitle
        End If

    End Sub


End Class
