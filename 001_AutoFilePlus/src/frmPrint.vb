' Builds and previews a report table with a VSPrinter control, using the fields, vehicle and date
' range chosen on frmPrintOptions. On load the form sets an RTF export file and calls DoDocument.
' DoDocument derives a column format string and a header string from the selected fields, adds the
' header table, and then adds one totals row. The navigation buttons, zoom list and scroll bar all
' move vp.PreviewPage and keep scrlPage in step, and vpShowPage refreshes the page label. The
' setup dialogs rebuild the document, and Save copies the exported RTF file. Option Compare Text
' makes every string comparison and InStr below case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VSPrinter8Lib
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmPrint
    Inherits System.Windows.Forms.Form

    ' BASIC VARIABLES

    Dim tableFormat As String
    ''' <summary>
    ''' These are filled by DoDocument and reused by DoRecordLine, so DoDocument must run first.
    ''' </summary>
    Dim tableHeader As String
    Dim PageNum As Short
    ''' <summary>
    ''' Row 0 holds the selected field names at indices 1 to FieldCount, and index 0 stays empty.
    ''' </summary>
    Dim PrintFields(1, 100) As String
    Dim tableBody As String
    Dim PrintVehicle As Short
    Dim PrintData As Short
    Dim FieldCount As Short
    Dim Page_Selector As String
    Dim LineCount As Short
    Dim I As Short
    Dim CostTotal As Single
    Dim DistTotal As Single
    Dim LaborTotal As Single
    Dim PartsTotal As Single
    Dim FuelQtyTotal As Single
    Dim TaxTotal As Single
    Dim TotalPaid As Single
    Dim ODOM3TOTAL As Single
    Dim EconTotal As Single
    Dim StartDate As Object
    Dim EndDate As Object
    Dim LastOdom As Single
    Dim FuelTotal As Single
    Dim FirstOdom As Single
    Dim PrevOdom As Single
    Dim FuelArray(1, 105) As Single
    Dim CostArray(1, 105) As Single
    Dim DistArray(1, 105) As Single
    Dim EconArray(1, 105) As Single

    Public Sub DoDocument()
        ' Any error jumps to bye, which shows it and ends the sub without calling EndDoc.
        On Error GoTo bye
        Dim strTitle As String

        ' The INI values go through CShort, so a value that is not numeric raises an error and
        ' jumps to bye.
        PrintVehicle = CShort(ReadINI("Main", "PrintVehicle", "0", INIfile))
        PrintData = CShort(ReadINI("Main", "PrintData", "0", INIfile))
        ' BEGIN VSPRINTER8 CODE
        ' Create the document.
        vp.StartDoc()
        With MainForm
            vp.Footer = "AutoFile Plus|" & VB6.Format(Today) & "|Page %d"

            ' Set alignment & font settings for titles.
            vp.TextAlign = CType(1, TextAlignSettings)
            vp.Font = VB6.FontChangeBold(vp.Font, True)

            ' Add the title.
            strTitle = "AutoFile " & frmPrintOptions.cboPrintData.Text & " List" & CR & "Vehicle: " & frmPrintOptions.cboVehicles.Text
            vp.Paragraph = strTitle & CR & CR
            vp.Font = VB6.FontChangeBold(vp.Font, False)

            ' Reset text alignment, set up borders for the table.
            vp.TextAlign = CType(0, TextAlignSettings)
            vp.TableBorder = CType(10, TableBorderSettings)

            ' Determine a column width for each selected field.
            Dim wid As Short

            ' This is the printable width, the page width minus both margins, in the control's
            ' units.
            wid = vp.PageWidth - vp.MarginLeft - vp.MarginRight

            FieldCount = CShort(frmPrintOptions.lstFieldsSelected.Items.Count)
            ' The width is split evenly across the columns, for example 9000 / 4 fields = 2250
            ' each. With no fields selected, the division by zero cannot become a Short, so the
            ' error handler takes over.
            wid = CShort(wid / FieldCount)
            tableHeader = ""
            tableFormat = ""
            For I = 1 To FieldCount
                PrintFields(0, I) = VB6.GetItemString(frmPrintOptions.lstFieldsSelected, I - 1)
            Next

            For I = 1 To FieldCount
                ' Any name containing "Odometer" matches, so "End Odometer" is already covered by
                ' the first test. Distance-type columns get the distance unit in their header and
                ' are right-aligned.
                If InStr(1, PrintFields(0, I), "Odometer") > 0 Or InStr(1, PrintFields(0, I), "End Odometer") > 0 Or PrintFields(0, I) = "Trip" Or PrintFields(0, I) = "Distance" Then
                    tableHeader = tableHeader & PrintFields(0, I) & " (" & units_distance & ")|"
                    tableFormat = tableFormat & ">" & VB6.Format(wid) & "|"
                ElseIf PrintFields(0, I) = "Fuel Qty" Then
                    tableHeader = tableHeader & PrintFields(0, I) & " (" & units_volume & ")|"
                    tableFormat = tableFormat & ">" & VB6.Format(wid) & "|"
                ElseIf PrintFields(0, I) = "Economy" Then
                    tableHeader = tableHeader & PrintFields(0, I) & " (" & units_economy & ")|"
                    tableFormat = tableFormat & ">" & VB6.Format(wid) & "|"
                ElseIf PrintFields(0, I) = "Cost / Qty" Then
                    tableHeader = tableHeader & PrintFields(0, I) & "|"
                    tableFormat = tableFormat & ">" & VB6.Format(wid) & "|"
                ElseIf PrintFields(0, I) = "Fuel Cost" Or PrintFields(0, I) = "Total" Or PrintFields(0, I) = "Parts" Or PrintFields(0, I) = "Labor" Or PrintFields(0, I) = "Tax" Then
                    tableHeader = tableHeader & PrintFields(0, I) & " (" & currency_symbol & ")|"
                    tableFormat = tableFormat & ">" & VB6.Format(wid) & "|"
                Else

                    ' Any other field, such as a text column, is left-aligned and its format entry
                    ' is prefixed with "*".
                    tableHeader = tableHeader & PrintFields(0, I) & "|"
                    tableFormat = tableFormat & "*<" & VB6.Format(wid) & "|"

                End If
            Next

            ' Remove last |
            tableHeader = VB.Left(tableHeader, Len(tableHeader) - 1) & "~"
            tableFormat = VB.Left(tableFormat, Len(tableFormat) - 1) & "~"
            ' Add the table.
            vp.AddTable(tableFormat, tableHeader, "")

            PageNum = 1
            ' Each date becomes an eight-digit number of year, month and day, so a later date is
            ' always a larger number.
            StartDate = Val(Format(frmPrintOptions.DTPrintStart.Value, "yyyyMMdd"))
            EndDate = Val(Format(frmPrintOptions.DTPrintEnd.Value, "yyyyMMdd"))
            CostTotal = 0
            DistTotal = 0
            LaborTotal = 0
            PartsTotal = 0
            FuelQtyTotal = 0
            TaxTotal = 0
            TotalPaid = 0
            ODOM3TOTAL = 0
            EconTotal = 0
            LastOdom = 999999
            FuelTotal = 0
            tableBody = ""

            ' Builds one totals cell per selected field in the same order as the header, using the
            ' total fields just set above. Fields without a total get an empty cell, so the column
            ' count always matches tableFormat.
            For I = 1 To FieldCount
                If PrintFields(0, I) = "Trip" Then
                    tableBody = tableBody & VB6.Format(format_distance(ODOM3TOTAL), "0") & "|"
                ElseIf PrintFields(0, I) = "Distance" Then
                    tableBody = tableBody & VB6.Format(format_distance(DistTotal), "0") & "|"
                ElseIf PrintFields(0, I) = "Qty" Then
                    tableBody = tableBody & VB6.Format(format_volume(FuelQtyTotal), "0.0") & "|"
                ElseIf PrintFields(0, I) = "Cost" Then
                    tableBody = tableBody & VB6.Format(CostTotal, "0.00") & "|"
                ElseIf PrintFields(0, I) = "Total" Then
                    tableBody = tableBody & VB6.Format(TotalPaid, "0.00") & "|"
                ElseIf PrintFields(0, I) = "Parts" Then
                    tableBody = tableBody & VB6.Format(PartsTotal, "0.00") & "|"
                ElseIf PrintFields(0, I) = "Labor" Then
                    tableBody = tableBody & VB6.Format(LaborTotal, "0.00") & "|"
                ElseIf PrintFields(0, I) = "Tax" Then
                    tableBody = tableBody & VB6.Format(TaxTotal, "0.00") & "|"
                ElseIf PrintFields(0, I) = "Economy" Then
                    ' Economy is computed from the converted volume and trip totals rather than
                    ' kept as a running sum.
                    tableBody = tableBody & calc_econ(format_volume(FuelQtyTotal), format_distance(ODOM3TOTAL)) & "|"
                Else
                    tableBody = tableBody & "|"
                End If

            Next I
            ' Now add the totals row to the table.
            vp.TableBorder = CType(2, TableBorderSettings)
            ' This row reuses the header's column format but passes no header text, and it is
            ' drawn with a different border setting.
            vp.AddTable(tableFormat, "", tableBody, 0, 0, False)
        End With

        ' Finish generating the document.
        vp.EndDoc()
        Exit Sub
bye:
        ShowError(Err.GetException(), "DoDocument")
    End Sub

    Public Sub DoRecordLine()
        tableBody = ""
        ' The same format and header as DoDocument are used, with an empty body.
        vp.AddTable(tableFormat, tableHeader, tableBody, 0, 0, True)
    End Sub

    Public Sub UpdateScroller()
        ' A WinForms scroll bar can only reach Maximum - LargeChange + 1, so this lets Value reach
        ' the last page. For example, 5 pages with LargeChange 1 gives Maximum 5.
        scrlPage.Maximum = vp.PageCount + scrlPage.LargeChange - 1
        scrlPage.Value = vp.PreviewPage
        vpShowPage()
    End Sub

    Private Sub cmbZoomMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbZoomMode.SelectedIndexChanged
        ' Items containing "%" are fixed zoom levels, and Val reads the leading number, so "75%"
        ' gives 75. Other items map by position to ZoomMode, one higher than the list index.
        If Not (cmbZoomMode.Text = "") And InStr(1, cmbZoomMode.Text, "%") > 0 Then
            vp.Zoom = Val(VB6.GetItemString(cmbZoomMode, cmbZoomMode.SelectedIndex))
        Else
            vp.ZoomMode = cmbZoomMode.SelectedIndex + 1
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click

        vp.PreviewPage = 1
        scrlPage.Value = 1

    End Sub

    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click

        With vp
            .PreviewPage = .PageCount
            scrlPage.Value = .PageCount
        End With

    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

        With vp
            ' Stops at the last page so PreviewPage never goes past PageCount.
            If .PreviewPage = .PageCount Then Exit Sub
            .PreviewPage = .PreviewPage + 1
            scrlPage.Value = .PreviewPage
        End With

    End Sub

    Private Sub cmdPageSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPageSetup.Click
        ' The document is rebuilt after the dialog so the layout reflects any new page settings.
        vp.PrintDialog(CType(1, PrintDialogSettings))
        DoDocument()
    End Sub

    Private Sub cmdPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevious.Click

        With vp
            ' Stops at page 1 so PreviewPage never drops below the first page.
            If .PreviewPage = 1 Then Exit Sub
            .PreviewPage = .PreviewPage - 1
            scrlPage.Value = .PreviewPage
        End With

    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        ' Printing happens only when the dialog returns True. The two further PrintDialog calls
        ' supply the last two arguments of PrintDoc.
        If vp.PrintDialog(CType(2, PrintDialogSettings)) Then
            vp.PrintDoc(False, vp.PrintDialog(CType(100, PrintDialogSettings)), vp.PrintDialog(CType(101, PrintDialogSettings)))
        End If
    End Sub

    Private Sub cmdPrinterSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrinterSetup.Click
        vp.PrintDialog(CType(0, PrintDialogSettings))
        DoDocument()
    End Sub

    Private Sub cmdSaveFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveFile.Click
        ' Set the Filters
        On Error GoTo bye5

        ' Set the Dialog Caption
        CommonDialog1Save.Title = "Save Report to File (RTF)"
        CommonDialog1Save.Filter = "Rich Text (*.RTF)|*.rtf|All files (*.*)|*.*"

        ' Specify Default File Extension
        CommonDialog1Save.DefaultExt = "*.rtf"

        ' Show the Dialog Box
        If CommonDialog1Save.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        ' The last three characters are compared in lower case, so "Report.RTF" passes and
        ' "Report.txt" is rejected.
        If LCase(VB.Right(CommonDialog1Save.FileName, 3)) <> "rtf" Then
            result = MsgBox("The file format must be an RTF file, so the filename must have an extension of .rtf.", MsgBoxStyle.OkOnly, "File Format Error")
            Exit Sub
        End If
        ' The saved file is a copy of the export file set in frmPrint_Load, which was written when
        ' the document was built.
        FileCopy(AppPath & "report.rtf", CommonDialog1Save.FileName)
        Exit Sub
bye5:
        ShowError(Err.GetException(), "cmdSaveFile_Click")
    End Sub

    Private Sub frmPrint_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With vp
            ' Set up the printer.
            .DocName = "AutoFile"
            .ShowGuides = 0
            ' Toggles the control's current PhysicalPage setting rather than setting a fixed
            ' value.
            .PhysicalPage = Not .PhysicalPage
            Page_Selector = "STATUS <> '0x0002'"

            ' The export target and format are set before DoDocument runs, so building the
            ' document writes report.rtf, which cmdSaveFile_Click later copies.
            .ExportFile = AppPath & "report.rtf"
            .ExportFormat = CType(4, ExportFormatSettings)
            ' Setting the index raises cmbZoomMode_SelectedIndexChanged. Index 2 has no "%", so
            ' ZoomMode becomes 3.
            cmbZoomMode.SelectedIndex = 2 'WHOLE PAGE
            DoDocument()
        End With
    End Sub

    Private Sub frmPrint_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Stretch the preview area to fill the rest of the form.

        On Error Resume Next
        With vp

            ' Values are converted to twips, trimmed by a 200-twip margin on the right and bottom,
            ' and converted back. For example, an 800-pixel client width with vp.Left at 10
            ' pixels, at 15 twips per pixel, gives 12000 - 150 - 200 = 11650 twips, or about 776
            ' pixels. Any error, such as a negative size on a tiny form, is skipped by Resume
            ' Next.
            .SetBounds(.Left, .Top, VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.ClientRectangle.Width) - VB6.PixelsToTwipsX(.Left) - 200), VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(.Top) - 200))

        End With


    End Sub

    Private Sub vpShowPage(Optional ByVal Page As Integer = 0)
        ' Scroll bars are set to be in pages
        scrlPage.SmallChange = vp.PreviewPages
        Dim a As Short
        ' One scroll step equals the number of pages shown at once.
        a = scrlPage.SmallChange

        ' Maximum is shifted by the change in LargeChange, so the highest reachable value stays at
        ' the page count.
        scrlPage.Maximum = scrlPage.Maximum + a - scrlPage.LargeChange
        scrlPage.LargeChange = a

        vp.PreviewPage = Page

        'T - last page on current screen
        Dim t As Short
        ' This is the last page visible on screen, clamped to lie between PreviewPage and
        ' PageCount. For example, PreviewPage 3 with 2 pages shown gives "3 - 4 of 5" when there
        ' are 5 pages, or "3 of 3" when there are 3.
        t = vp.PreviewPage + vp.PreviewPages - 1
        If t > vp.PageCount Then t = vp.PageCount
        If t < vp.PreviewPage Then t = vp.PreviewPage

        'Update the page numbers at the corner of the screen
        If t > vp.PreviewPage Then
            lblPage.Text = vp.PreviewPage & " - " & t & " of " & vp.PageCount
        Else
            lblPage.Text = vp.PreviewPage & " of " & vp.PageCount
        End If

    End Sub

    Private Sub vp_EndDoc(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vp.EndDocEvent
        ' Runs after each DoDocument, so the scroll range always matches the newly built page
        ' count.
        UpdateScroller()
    End Sub

    '--- Update the page scroll bar upon PreviewPage change
    Private Sub vp_EndPage(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vp.EndPage
        ' This repeats UpdateScroller for each finished page, so the scroll range grows while the
        ' document is generated.
        scrlPage.Maximum = vp.PageCount + scrlPage.LargeChange - 1
        scrlPage.Value = vp.PreviewPage
        vpShowPage()

        ' Allow user to do other thing after EndPage
        System.Windows.Forms.Application.DoEvents()
    End Sub

    '--- informs the programmer of invalid errors
    '--- during the printing process
    Private Sub vp_Error(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vp.ErrorEvent
        'Trap for printing errors
        MsgBox("The VSPrinter control raised the Error event with the " & vp.Error & " code.")
    End Sub

    Private Sub vp_AfterUserPage(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vp.AfterUserPage
        Dim row As Short
        vpUpdateFixedRows(row)
    End Sub

    Private Sub vpUpdateFixedRows(ByRef row As Short)
        If row > 0 Then
            'Only change the showing page if row > 0
            scrlPage.Value = row
        End If

    End Sub

    Private Sub vp_BeforeTableCell(ByVal eventSender As Object, ByVal eventArgs As AxVSPrinter8Lib._IVSPrinterEvents_BeforeTableCellEvent) Handles vp.BeforeTableCell
        With eventArgs

            ' keepFiring keeps the event coming for the following cells, so every cell gets its
            ' font set.
            .keepFiring = True
            ' Header rows, which have row 0 or less, are drawn bold and body rows plain. The font
            ' is changed only when its bold state differs.
            If .row <= 0 Then
                If Not vp.Font.Bold Then
                    vp.Font = VB6.FontChangeBold(vp.Font, True)
                End If
            Else
                If vp.Font.Bold Then
                    vp.Font = VB6.FontChangeBold(vp.Font, False)
                End If
            End If

        End With
    End Sub

    Private Sub scrlPage_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles scrlPage.Scroll
        With eventArgs
            Select Case .Type
                ' The page changes only when scrolling ends, not on every intermediate value while
                ' the thumb is dragged.
                Case ScrollEventType.EndScroll
                    vpShowPage(.NewValue)
            End Select
        End With
    End Sub

End Class
