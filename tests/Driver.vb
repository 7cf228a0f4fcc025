' Windows Forms under Mono fails with "Could not open display" when tests run in parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a user does: fills its fields, clicks its buttons and its link, and answers the
''' dialogs that a click opens.
''' </summary>
Module Driver

    ''' <summary>
    ''' Shows a new Form1, which loads in Mono mode, and calculates 10,000 at 12 % when years are given.
    ''' </summary>
    ''' <param name="years">Payment time in years, or nothing to leave the fields empty</param>
    Public Function ShowForm(Optional ByVal years As String = Nothing) As Form1
        Dim form As New Form1
        form.Show()
        If years IsNot Nothing Then
            form.txtAmount.Text = "10000"
            form.txtRate.Text = "12"
            form.txtYears.Text = years
            form.Button1.PerformClick()
        End If
        Return form
    End Function

    ''' <summary>
    ''' The rows of the schedule's list.
    ''' </summary>
    Public Function Rows(ByVal form As Form1) As ListView.ListViewItemCollection
        Return DirectCast(form.Controls("lvDetails"), ListView).Items
    End Function

    ''' <summary>
    ''' Clicks the "Mono" link.
    ''' </summary>
    Public Sub ClickLink(ByVal form As Form1)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
            form.LinkLabel1, {New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0))})
    End Sub

    ''' <summary>
    ''' Clicks a button and answers each dialog that it opens: a message box is read and closed with
    ''' OK, the save dialog gets the file name and Save, the print dialog OK.
    ''' </summary>
    ''' <param name="fileName">The full path to enter in the save dialog</param>
    ''' <returns>The texts of the message boxes, in the order shown</returns>
    Public Function ClickAndAnswer(ByVal form As Form1, ByVal button As Button,
                                   Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim answered As New List(Of Form)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If dialog Is form OrElse Not dialog.Visible OrElse answered.Contains(dialog) Then Continue For
                    answered.Add(dialog)
                    Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then messages.Add(CStr(text.GetValue(dialog)))
                    Dim nameBox = dialog.Controls.OfType(Of ComboBox).FirstOrDefault(
                        Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.DropDownStyle = ComboBoxStyle.DropDown)
                    If nameBox IsNot Nothing Then nameBox.Text = fileName
                    ' Clicked after the tick ends, so that a box which the click opens is answered too.
                    Dim answer = dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "OK" OrElse b.Text = "Save")
                    dialog.BeginInvoke(New MethodInvoker(AddressOf answer.PerformClick))
                Next
            End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return messages
    End Function

    ''' <summary>
    ''' Routes the form's print document to a preview and records the month that each page starts with.
    ''' </summary>
    Public Function RouteToPreview(ByVal form As Form1, ByVal firstMonths As List(Of String)) As PreviewPrintController
        Dim preview As New PreviewPrintController
        form.PrintDocumentLabels1.PrintController = preview
        AddHandler form.PrintDocumentLabels1.QueryPageSettings,
            Sub() firstMonths.Add(form.PrintDocumentLabels1.Data(1).Split(ControlChars.CrLf.ToCharArray)(0))
        Return preview
    End Function

    ''' <summary>
    ''' True when dark text is drawn inside a cell of a printed page, inside its border.
    ''' </summary>
    ''' <param name="column">1 for the month, 8 for the amount after the tax savings</param>
    ''' <param name="slot">The row slot: 3 for a page's first month, 4 for its second</param>
    Public Function HasInk(ByVal page As PreviewPageInfo, ByVal column As Integer, ByVal slot As Integer) As Boolean
        Dim image = DirectCast(page.Image, Bitmap)
        For x As Integer = column * 85 + 2 To column * 85 + 82
            For y As Integer = 15 + slot * 25 + 2 To 15 + slot * 25 + 22
                If image.GetPixel(x, y).R < 128 Then Return True
            Next
        Next
        Return False
    End Function

End Module
