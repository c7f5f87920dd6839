' Builds and prints a diagnostic report on a product's 1.0 mm and 0.2 mm optic-path measurements.
' On load the form fills two grids and two variation charts from the shared g_myReportData record
' and the 1-based gdbl_Report10mm and gdbl_Report02mm replicate arrays. In engineer mode it also
' lays a combo box and text boxes over the product grid, and their TextChanged handlers copy each
' edit into the matching grid cell. btnPrint_Click checks that the product fields are filled,
' Printing_Report shows the print dialog, and PrintDocument1_PrintPage redraws the grids, charts,
' date, operator and optional signature from that same state.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Imaging
Imports Excel = Microsoft.Office.Interop.Excel

Public Class formDiagnosticReport


    ''' <summary>
    ''' Deselecting the first selected cell keeps the grid from showing a highlight; the deselect
    ''' raises SelectionChanged again, and that call does nothing once no cell is selected.
    ''' </summary>
    Private Sub gridDiagnosticSummary_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDiagnosticSummary.SelectionChanged
        If (gridDiagnosticSummary.SelectedCells.Count > 0) Then
            gridDiagnosticSummary.SelectedCells(0).Selected = False
        End If
    End Sub

    ''' <summary>
    ''' Same as the summary grid: dropping the selection leaves the grid as display only, with edits
    ''' coming through the overlaid controls.
    ''' </summary>
    Private Sub gridProductInfo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridProductInfo.SelectionChanged
        If (gridProductInfo.SelectedCells.Count > 0) Then
            gridProductInfo.SelectedCells(0).Selected = False
        End If
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order (model, CCE, detector S/N, product S/N, software version,
    ''' test date) and the first blank field stops printing; only the model check skips Trim, so a
    ''' model of spaces passes.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim sWarning As String
        If cboProductModel.Text = "" Then
            sWarning = "Plaease select a product model for this report,"
            MessageBox.Show(sWarning, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If (txtCCE.Text.Trim = "") Then
            sWarning = "Plaease enter this product's CCE number."
            MessageBox.Show(sWarning, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCCE.Select()
            Exit Sub
        End If

        If (txtDetectorSN.Text.Trim = "") Then
            sWarning = "Plaease enter this Detector's serial number."
            MessageBox.Show(sWarning, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDetectorSN.Select()
            txtDetectorSN.SelectAll()
            Exit Sub
        End If

        If (txtProductSN.Text.Trim = "") Then
            sWarning = "Plaease enter this product's serial number."
            MessageBox.Show(sWarning, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtProductSN.Select()
            txtProductSN.SelectAll()
            Exit Sub
        End If

        If (txtSoftwareVersion.Text.Trim = "") Then
            sWarning = "Plaease enter the Software Version."
            MessageBox.Show(sWarning, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSoftwareVersion.Select()
            txtSoftwareVersion.SelectAll()
            Exit Sub
        End If

        If (txtTestDate.Text.Trim = "") Then
            sWarning = "Plaease enter the Test Date."
            MessageBox.Show(sWarning, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTestDate.Select()
            txtTestDate.SelectAll()
            Exit Sub
        End If

        ' Overwrites operatorName with the box's text, even when it is empty, so the printed
        ' "Calibrated by" line matches what is on screen.
        g_myReportData.operatorName = txtTester.Text

        Printing_Report()

        ' The form closes whether the print dialog was accepted or cancelled.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Printing only starts on OK; the page itself is drawn by PrintDocument1_PrintPage.
    ''' </summary>
    Public Sub Printing_Report()

        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picking an item puts it in the Model row; typed text goes through
    ''' cboProductModel_TextChanged instead.
    ''' </summary>
    Private Sub cboProductModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProductModel.SelectedIndexChanged
        gridProductInfo.Rows(0).Cells(1).Value = cboProductModel.Text
    End Sub

    Private Sub formDiagnosticReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim ptr1, ptr2 As Point

        ' Must run first: the positioning below reads row sizes of gridProductInfo, and the text
        ' assignments further down only reach the grid once its rows exist.
        Call DiagnosticReport_Initializing()

        ' The editing controls are visible only in engineer mode; otherwise the grids keep the
        ' values from g_myReportData and nothing below runs.
        cboProductModel.Visible = gbln_isEngineerMode
        txtCCE.Visible = gbln_isEngineerMode
        txtDetectorSN.Visible = gbln_isEngineerMode
        txtProductSN.Visible = gbln_isEngineerMode
        txtSoftwareVersion.Visible = gbln_isEngineerMode
        txtTestDate.Visible = gbln_isEngineerMode
        If (gbln_isEngineerMode = False) Then
            Exit Sub
        End If

        ' Each overlay sits in column 1 of its grid row: left is the grid's left plus column 0's
        ' width plus 2, top is the grid's top plus k row heights plus 1 for row k. With 22 px rows
        ' and the grid at 100, txtDetectorSN (row 2) gets top 100 + 44 + 1 = 145.
        cboProductModel.Width = gridProductInfo.Rows(0).Cells(1).Size.Width - 1
        cboProductModel.Top = gridProductInfo.Top + 1
        cboProductModel.Left = gridProductInfo.Left + gridProductInfo.Columns(0).Width + 2

        txtProductSN.Width = gridProductInfo.Rows(1).Cells(1).Size.Width
        txtProductSN.Height = gridProductInfo.Rows(1).Cells(1).Size.Height
        txtProductSN.Top = gridProductInfo.Top + gridProductInfo.Rows(1).Cells(1).Size.Height + 1
        txtProductSN.Left = gridProductInfo.Left + gridProductInfo.Columns(0).Width + 2

        txtDetectorSN.Width = txtProductSN.Width
        txtDetectorSN.Height = txtProductSN.Height
        txtDetectorSN.Top = gridProductInfo.Top + gridProductInfo.Rows(1).Cells(1).Size.Height * 2 + 1
        txtDetectorSN.Left = gridProductInfo.Left + gridProductInfo.Columns(0).Width + 2

        txtSoftwareVersion.Width = txtProductSN.Width
        txtSoftwareVersion.Height = txtProductSN.Height
        txtSoftwareVersion.Top = gridProductInfo.Top + gridProductInfo.Rows(1).Cells(1).Size.Height * 3 + 1
        txtSoftwareVersion.Left = gridProductInfo.Left + gridProductInfo.Columns(0).Width + 2

        txtCCE.Width = txtProductSN.Width
        txtCCE.Height = txtProductSN.Height
        txtCCE.Top = gridProductInfo.Top + gridProductInfo.Rows(1).Cells(1).Size.Height * 4 + 1
        txtCCE.Left = gridProductInfo.Left + gridProductInfo.Columns(0).Width + 2

        ' The date and tester boxes cover their labels, and their TextChanged handlers keep the
        ' labels in step.
        txtTestDate.Top = lblTestDate.Top
        txtTestDate.Left = lblTestDate.Left
        txtTester.Top = lblTester.Top
        txtTester.Left = lblTester.Left

        ' Clearing the combo leaves the Model cell blank unless "" matches one of the combo's
        ' first three items, so the engineer has to pick or type a model, which btnPrint_Click
        ' checks for.
        cboProductModel.Text = ""
        ' Each assignment that changes a box's text raises its TextChanged handler, which copies
        ' the value into the matching grid row.
        txtCCE.Text = g_myReportData.CCE
        txtDetectorSN.Text = g_myReportData.detectorSerialNumber
        txtProductSN.Text = g_myReportData.productSerialNumber
        txtSoftwareVersion.Text = g_myReportData.softwareVersion
        txtTestDate.Text = g_myReportData.testingDate

        cboProductModel.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Draws the two variation charts and fills both grids from the shared report data; on load it
    ''' runs before any overlay control is positioned.
    ''' </summary>
    Private Sub DiagnosticReport_Initializing()
        Dim g As Graphics

        dim targetVariation as single

        ' The variation range passed to the chart routines is wider in engineer mode (0.1) than
        ' otherwise (0.04).
        If gbln_isEngineerMode Then
            targetVariation = 0.1
        Else
            targetVariation = 0.04
        End If

        Dim oldBmp As Bitmap
        Dim bmp As Bitmap

        Dim sPath As String

        ' The background is drawn once into a bitmap sized to pic10mm, and bmp starts as a
        ' reference to that same bitmap.
        oldBmp = New Bitmap(Me.pic10mm.Width, Me.pic10mm.Height)
        g = Graphics.FromImage(oldBmp)
        gf_BGW_Variation(g, targetVariation)
        g.Dispose()

        bmp = oldBmp

        ' Replicates are 1-based; each call takes the previous bitmap and returns the one used for
        ' the next replicate, so with zero replicates both boxes show only the background.
        For i As Integer = 1 To g_myReportData.Replicates

            oldBmp = gf_showVariation(gdbl_Report10mm(i), i, 1, g_MySystemInfo.SpecValue.Target10mm, oldBmp, targetVariation)
            bmp = gf_showVariation(gdbl_Report02mm(i), i, 2, g_MySystemInfo.SpecValue.Target02mm, bmp, targetVariation)
        Next
        pic10mm.Image = oldBmp
        pic02mm.Image = bmp
        '****************************************************************

        With Me.gridProductInfo
            ' Rebuilding columns and rows from scratch gives a fixed layout: row 0 Model, 1 Serial
            ' Number, 2 Detector S/N, 3 Software Version, 4 CCE No. The TextChanged handlers rely
            ' on these row indices.
            .Columns.Clear()
            .Rows.Clear()
            .EditMode = DataGridViewEditMode.EditOnEnter
            .Columns.Add("prod0", "")
            .Columns(0).Width = 200
            .Columns.Add("prod1", "")
            .Columns(1).Width = 200
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .Rows.Add()
            .Rows(0).Cells(0).Value = "Model"
            .Rows(0).Cells(0).Selected = False
            .Rows(0).Cells(1).Value = g_myReportData.productModel

            .Rows.Add()
            .Rows(1).Cells(0).Value = "Serial Number"
            .Rows(1).Cells(1).Value = g_myReportData.productSerialNumber

            .Rows.Add()
            .Rows(2).Cells(0).Value = "Detector S/N"
            .Rows(2).Cells(1).Value = g_myReportData.detectorSerialNumber

            .Rows.Add()
            .Rows(3).Cells(0).Value = "Software Version"
            ' Outside engineer mode only the first five characters of the version are shown, so
            ' the version string must be at least five characters long or Substring throws. In
            ' engineer mode the cell is filled from txtSoftwareVersion instead.
            If (gbln_isEngineerMode = False) Then
                .Rows(3).Cells(1).Value = g_myReportData.softwareVersion.Substring(0, 5)
            End If

            .Rows.Add()
            .Rows(4).Cells(0).Value = "CCE No."
            .Rows(4).Cells(1).Value = g_myReportData.CCE

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' Five rows plus 3 px for borders, so the grid shows all rows without scrolling.
            .Height = .Rows(0).Cells(0).Size.Height * 5 + 3

        End With

        Me.lblTestDate.Text = g_myReportData.testingDate

        With Me.gridDiagnosticSummary
            .Columns.Clear()
            .Rows.Clear()
            .EditMode = DataGridViewEditMode.EditOnEnter
            .Columns.Add("sum0", "Optic Path")
            .Columns.Add("sum1", "1.0 mm")
            .Columns.Add("sum2", "0.2 mm")
            .Columns(0).Width = 400
            .Columns(1).Width = 200
            .Columns(2).Width = 200
            .RowHeadersVisible = False

            .Rows.Add()
            .Rows(0).Cells(0).Value = "Target Absorbance @ 350 nm"
            .Rows(0).Cells(0).Selected = False
            .Rows(0).Cells(1).Value = String.Format("{0:F4}", g_myReportData.targetAbsorbance10mm)
            .Rows(0).Cells(2).Value = String.Format("{0:F4}", g_myReportData.targetAbsorbance02mm)

            .Rows.Add()
            .Rows(1).Cells(0).Value = "Replicates"
            .Rows(1).Cells(1).Value = g_myReportData.Replicates
            .Rows(1).Cells(2).Value = g_myReportData.Replicates

            .Rows.Add()
            .Rows(2).Cells(0).Value = "Acceptable Standard Deviation"
            .Rows(2).Cells(1).Value = String.Format("{0:F4}", g_myReportData.acceptableStdDeviation10mm)
            .Rows(2).Cells(2).Value = String.Format("{0:F4}", g_myReportData.acceptableStdDeviation02mm)

            .Rows.Add()
            .Rows(3).Cells(0).Value = "Measurement Standard Deviation"
            .Rows(3).Cells(1).Value = String.Format("{0:F4}", g_myReportData.measurementStdDeviation10mm)
            .Rows(3).Cells(2).Value = String.Format("{0:F4}", g_myReportData.measurementStdDeviation02mm)

            .Rows.Add()
            .Rows(4).Cells(0).Value = "Status"
            ' Pass needs the measured deviation to be strictly below the acceptable one; for
            ' example 0.0020 against 0.0020 reports Fail.
            If (g_myReportData.measurementStdDeviation10mm < g_myReportData.acceptableStdDeviation10mm) Then
                .Rows(4).Cells(1).Value = "Pass"
            Else
                .Rows(4).Cells(1).Value = "Fail"
            End If
            If (g_myReportData.measurementStdDeviation02mm < g_myReportData.acceptableStdDeviation02mm) Then
                .Rows(4).Cells(2).Value = "Pass"
            Else
                .Rows(4).Cells(2).Value = "Fail"
            End If

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End With

        If gbln_isEngineerMode Then
            ' In engineer mode a signature image may be chosen; an empty path from the file dialog
            ' means no signature is printed.
            sPath = gf_fileOpen("Png|*.png|Jpeg (*.jpg)|*.jpg", g_MySystemInfo.Location)
            If (sPath <> "") Then
                ' Copying into a new Bitmap inside Using lets the file handle be released once the
                ' loaded image is disposed, while the copy stays on the form.
                Using signatureImage As Image = Image.FromFile(sPath)
                    picSignature.Image = New Bitmap(signatureImage)
                End Using
            End If
        Else
            ' Outside engineer mode the printed operator comes from the stored report data rather
            ' than from txtTester.
            txtProductSN.Visible = gbln_isEngineerMode
            cboProductModel.Visible = gbln_isEngineerMode
            lblTester.Text = g_myReportData.operatorName
        End If

    End Sub

    '**********************************************************************
    Private Sub cboProductModel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProductModel.TextChanged
        ' The grid is empty until DiagnosticReport_Initializing builds it, for instance while the
        ' designer sets initial text, and writing to a row then would throw.
        If (Me.gridProductInfo.Rows.Count = 0) Then
            Exit Sub
        End If
        ' Text equal to one of the first three items is left to the SelectedIndexChanged handler;
        ' any other text is copied into the Model cell. Text that matches none of them is checked
        ' against all three, so the combo needs at least three items.
        Select Case cboProductModel.Text
            Case cboProductModel.Items(0)
            Case cboProductModel.Items(1)
            Case cboProductModel.Items(2)
            Case Else
                gridProductInfo.Rows(0).Cells(1).Value = cboProductModel.Text
        End Select
    End Sub
    ''' <summary>
    ''' Row 4 is CCE No.; each of these handlers writes to the row fixed in
    ''' DiagnosticReport_Initializing.
    ''' </summary>
    Private Sub txtCCE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCE.TextChanged
        If (Me.gridProductInfo.Rows.Count = 0) Then
            Exit Sub
        End If
        gridProductInfo.Rows(4).Cells(1).Value = txtCCE.Text
    End Sub

    Private Sub txtDetectorSN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetectorSN.TextChanged
        If (Me.gridProductInfo.Rows.Count = 0) Then
            Exit Sub
        End If

        gridProductInfo.Rows(2).Cells(1).Value = txtDetectorSN.Text
    End Sub

    Private Sub txtProductSN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductSN.TextChanged
        If (Me.gridProductInfo.Rows.Count = 0) Then
            Exit Sub
        End If

        gridProductInfo.Rows(1).Cells(1).Value = txtProductSN.Text
    End Sub

    Private Sub txtSoftwareVersion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoftwareVersion.TextChanged
        If (Me.gridProductInfo.Rows.Count = 0) Then
            Exit Sub
        End If

        gridProductInfo.Rows(3).Cells(1).Value = txtSoftwareVersion.Text
    End Sub

    Private Sub txtTestDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTestDate.TextChanged
        If (Me.gridProductInfo.Rows.Count = 0) Then
            Exit Sub
        End If

        ' Only the label changes here. In engineer mode the printed date is read from txtTestDate.
        lblTestDate.Text = txtTestDate.Text
    End Sub

    ''' <summary>
    ''' Besides the label, the operator name is stored straight into the report data, so it is
    ''' current even if printing starts from elsewhere.
    ''' </summary>
    Private Sub txtTester_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTester.TextChanged
        If (Me.gridProductInfo.Rows.Count = 0) Then
            Exit Sub
        End If

        lblTester.Text = txtTester.Text

        g_myReportData.operatorName = txtTester.Text
    End Sub


    'The following function will print the whole report's contents 
    'by printing the visible column of the data grid control
    '<Added on 2010.10.07>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws the whole report on a single page; HasMorePages is never set, so no second page is
        ' requested.
        Dim nRow As Integer
        Dim rowHeight As Single = 0
        Dim xpos As Single = 0
        Dim yPos As Single = 0
        Dim myFont As Font
        Dim drawText As String = Nothing
        Dim myRect As Rectangle
        ' These are Object, so arithmetic on them is late-bound and they are converted to Integer
        ' where a Rectangle needs them.
        Dim height, left, xRight, yBottom, scaleHeight As Object

        nRow = 0

        'Define the actual printing position of the PRINT HEADER row
        xpos = ev.MarginBounds.Left
        yPos = ev.MarginBounds.Top

        drawText = Nothing
        drawText = "Diagnostic Report"

        myFont = New Font("Arial", 28, System.Drawing.FontStyle.Bold)

        ' The title's x is half the margin width less 90 px, measured from the page edge rather
        ' than from the left margin.
        xpos = ev.MarginBounds.Width / 2 - 90

        yPos = ev.MarginBounds.Top + nRow * myFont.GetHeight(ev.Graphics)

        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        Dim secondDrawLine_X As Object

        drawText = "Product Information"
        myFont.Dispose()
        myFont = New Font("Arial", 12, System.Drawing.FontStyle.Bold)

        xpos = ev.MarginBounds.Left

        ' The product section starts 100 px below the title.
        yPos += 100

        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        height = yPos
        myFont.Dispose()
        myFont = New Font("Arial", 12, System.Drawing.FontStyle.Regular)


        ' Each grid row moves down one font height plus 5 px, with the label at the left margin
        ' and the value at half the margin width.
        For nRow = 0 To gridProductInfo.RowCount - 1
            drawText = gridProductInfo.Rows(nRow).Cells(0).Value

            xpos = ev.MarginBounds.Left
            yPos = yPos + myFont.GetHeight(ev.Graphics) + 5
            ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())
            '-------------------------------------
            If nRow > 0 Then
                ' A separator is drawn just above every row but the first, 500 px wide to match
                ' the frame below.
                ev.Graphics.DrawLine(Pens.Black, xpos, yPos - 2, xpos + 500, yPos - 2)
            End If
            '----------------------------------------
            drawText = gridProductInfo.Rows(nRow).Cells(1).Value
            myFont.Dispose()
            myFont = New Font("Arial", 12)

            xpos = ev.MarginBounds.Width / 2

            ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())
        Next

        ' The frame runs from 20 px below the section heading to 20 px below the last row, and the
        ' divider sits 2 px left of the value column, since xpos still holds that column's x from
        ' the loop.
        height = height + 20
        secondDrawLine_X = yPos + 20

        myRect = New Rectangle(ev.MarginBounds.Left, height, 500, secondDrawLine_X - height)
        ev.Graphics.DrawRectangle(Pens.Black, myRect)

        ev.Graphics.DrawLine(Pens.Black, xpos - 2, height, xpos - 2, yPos + 20)

        drawText = "Measurement Variation (1.0 mm)"
        myFont.Dispose()
        myFont = New Font("Arial", 12, System.Drawing.FontStyle.Bold)

        xpos = ev.MarginBounds.Left

        ' The two chart headings share one line, the 0.2 mm one starting at the middle of the
        ' margin area.
        yPos += 80

        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        drawText = "Measurement Variation (0.2 mm)"
        xpos = ev.MarginBounds.Left + ev.MarginBounds.Width / 2

        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        'It helps to draw a rectangle containing all result items of each selected replicates
        height = yPos

        'It helps to define the starting point of drawing the measure result of each replicate
        'i.e vertical scanle
        Dim titleXCoord As Object = yPos + myFont.GetHeight(ev.Graphics) + 10

        ' titleXCoord is the y where the top scale label will be drawn; the plotted points are
        ' measured from it.
        myFont.Dispose()
        myFont = New Font("Arial", 12, System.Drawing.FontStyle.Regular)

        ' Labels run from +0.10 down to -0.10 in 0.05 steps: cnt 0 gives 0.05 * 2 = 0.1, and cnt 4
        ' gives -0.1. Each label is drawn once for the left chart and once for the right.
        For cnt As Integer = 0 To 4
            Dim scale_ten As Double = 0.05

            If (cnt = 2) Then
                drawText = "0.00"
            Else
                drawText = CStr(scale_ten * CDbl((2 - cnt).ToString))
            End If


            Dim reportTextLength As Integer = 0
            ' Zeros are padded on, so "0.1" becomes "0.10" and "-0.1" becomes "-0.10". Positive
            ' labels are shifted 5.5 px right so their digits line up with the digits after a
            ' minus sign.
            If (drawText.Substring(0, 1) = "-") Then

                While (drawText.Length <> 5)
                    drawText = drawText & "0"
                End While

                xpos = ev.MarginBounds.Left
            Else
                While (drawText.Length <> 4)
                    drawText = drawText & "0"
                End While

                xpos = ev.MarginBounds.Left + 5.5
            End If
            'Draw the scale's number for each width
            yPos = yPos + myFont.GetHeight(ev.Graphics) + 10
            ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

            ' The right chart's copy of the label is half the margin width further right.
            xpos = xpos + ev.MarginBounds.Width / 2
            ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        Next

        ' scaleHeight spans from the +0.10 label to the -0.10 label, four steps of one font height
        ' plus 10 px; with a 19 px font that is 4 * 29 = 116.
        yBottom = yPos
        scaleHeight = yBottom - titleXCoord

        'Define the padding between the scale and the upper border
        secondDrawLine_X = yPos + myFont.GetHeight(ev.Graphics) + 10

        'Define the padding between the top line and the lower border of the items frame
        height = height + myFont.GetHeight(ev.Graphics) + 5

        'The following procedure helps to draw the left column of a selected image
        left = ev.MarginBounds.Left + 45

        ' The left chart frame is half the margin width less 5 px wide, and its axis line is 45 px
        ' in from the margin.
        myRect = New Rectangle(ev.MarginBounds.Left, height, ev.MarginBounds.Width / 2 - 5, secondDrawLine_X - height - 5)
        ev.Graphics.DrawRectangle(Pens.Black, myRect)

        ev.Graphics.DrawLine(Pens.Black, left, height + 2, left, secondDrawLine_X - 7)
        ' After the scale loop xpos is the left margin plus half the width, because the last label
        ' (-0.10) is negative; the right chart frame and its axis are placed from that.
        xRight = xpos + 45

        'The following procedure helps to draw the second column of a selected image
        myRect = New Rectangle(xpos, height, ev.MarginBounds.Width / 2 - 5, secondDrawLine_X - height - 5)
        ev.Graphics.DrawRectangle(Pens.Black, myRect)
        ev.Graphics.DrawLine(Pens.Black, xRight, height + 2, xRight, secondDrawLine_X - 7)

        'Draw the Horizon scales of 0.2 and 1.0 mm for each selected image's data (up to 8 images)
        Dim verticalScale As Object

        ' Half the width less 60 px is split into 20 slots, and replicate i sits in slot 2i - 1,
        ' so replicates 1 to 10 fall in slots 1 to 19. With a 650 px width each slot is 13.25 px,
        ' and replicate 3 lands 66.25 px right of the axis.
        verticalScale = (ev.MarginBounds.Width / 2 - 60) / 20
        Dim reportResult As Double

        For i As Integer = 1 To g_myReportData.Replicates
            reportResult = gdbl_Report10mm(i)
            ' Turns the reading into a distance from the top of the scale: a reading of target +
            ' 0.1 gives 0 (the +0.10 label), the target itself gives 0.1 (0.00), and target - 0.1
            ' gives 0.2 (-0.10).
            reportResult = 0.1 + g_myReportData.targetAbsorbance10mm - reportResult

            ' Readings off the scale are pinned just outside it, -0.01 above the top and 0.21
            ' below the bottom.
            If (reportResult < 0) Then
                reportResult = -0.01
            End If

            If (reportResult > 0.2) Then
                reportResult = 0.21
            End If

            ' Scales 0..0.2 onto the label span: with target 1.0, reading 1.03 and scaleHeight
            ' 116, 0.07 * 116 / 0.2 = 40.6 px down, between the 0.05 and 0.00 labels.
            reportResult = reportResult * scaleHeight / 0.2
            reportResult = titleXCoord + reportResult
            ev.Graphics.DrawString("+", myFont, Brushes.Black, left + (2 * i - 1) * verticalScale, reportResult, New StringFormat())

            reportResult = gdbl_Report02mm(i)
            reportResult = 0.1 + g_myReportData.targetAbsorbance02mm - reportResult

            If (reportResult < 0) Then
                reportResult = -0.01
            End If

            If (reportResult > 0.2) Then
                reportResult = 0.21
            End If

            reportResult = reportResult * scaleHeight / 0.2
            reportResult = titleXCoord + reportResult

            ' The 0.2 mm chart uses the same mapping against its own target, marked with "x"
            ' instead of "+".
            ev.Graphics.DrawString("x", myFont, Brushes.Black, xRight + (2 * i - 1) * verticalScale, reportResult, New StringFormat())
        Next

        drawText = "Diagnostic Summary"
        myFont.Dispose()
        myFont = New Font("Arial", 12, System.Drawing.FontStyle.Bold)

        xpos = ev.MarginBounds.Left

        ' The summary section starts 80 px below the bottom scale label.
        yPos += 80
        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        'It helps to draw a rectangle containing all result items of each selected replicates
        height = yPos

        drawText = "Optic Path"

        xpos = ev.MarginBounds.Left + 2
        yPos = yPos + myFont.GetHeight(ev.Graphics) + 20

        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        drawText = "1.0 mm"
        xpos = ev.MarginBounds.Left + 300
        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        drawText = "0.2 mm"
        xpos = ev.MarginBounds.Left + 475
        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        myFont.Dispose()
        myFont = New Font("Arial", 12, System.Drawing.FontStyle.Regular)

        ' The three columns are printed at the margin plus 2, 300 and 475 px, the same offsets as
        ' the column headings above.
        For nRow = 0 To gridDiagnosticSummary.RowCount - 1
            drawText = gridDiagnosticSummary.Rows(nRow).Cells(0).Value

            xpos = ev.MarginBounds.Left + 2
            yPos = yPos + myFont.GetHeight(ev.Graphics) + 5
            ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())
            ' Each row's separator runs across the full margin width and sits just above the row,
            ' so the first one also divides the headings from the data.
            ev.Graphics.DrawLine(Pens.Black, xpos, yPos - 2, ev.MarginBounds.Width + ev.MarginBounds.Left, yPos - 2)


            drawText = gridDiagnosticSummary.Rows(nRow).Cells(1).Value
            myFont.Dispose()
            myFont = New Font("Arial", 12)

            xpos = ev.MarginBounds.Left + 300

            ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

            drawText = gridDiagnosticSummary.Rows(nRow).Cells(2).Value
            myFont.Dispose()
            myFont = New Font("Arial", 12)

            xpos = ev.MarginBounds.Left + 475

            ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())
        Next

        ' The frame starts 35 px below the section heading and ends 20 px below the last row; the
        ' column dividers sit 2 px left of each value column.
        height = height + 35
        secondDrawLine_X = yPos + 20

        myRect = New Rectangle(ev.MarginBounds.Left, height, ev.MarginBounds.Width, secondDrawLine_X - height)
        ev.Graphics.DrawRectangle(Pens.Black, myRect)

        ev.Graphics.DrawLine(Pens.Black, ev.MarginBounds.Left + 300 - 2, height, ev.MarginBounds.Left + 300 - 2, yPos + 20)
        ev.Graphics.DrawLine(Pens.Black, ev.MarginBounds.Left + 475 - 2, height, ev.MarginBounds.Left + 475 - 2, yPos + 20)


        myFont.Dispose()
        myFont = New Font("Arial", 12, System.Drawing.FontStyle.Bold)

        xpos = ev.MarginBounds.Left
        yPos += 120

        drawText = "Date Calibrated:"
        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        xpos = ev.MarginBounds.Left + 150
        drawText = g_myReportData.testingDate.ToString
        ' In engineer mode the printed date comes from txtTestDate, matching what the engineer
        ' entered.
        If gbln_isEngineerMode Then
            drawText = txtTestDate.Text
        End If
        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        xpos = ev.MarginBounds.Left
        yPos += 50

        drawText = "Calibrated by:"
        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        xpos = ev.MarginBounds.Left + 150
        drawText = g_myReportData.operatorName
        ev.Graphics.DrawString(drawText, myFont, Brushes.Black, xpos, yPos, New StringFormat())

        If (gbln_isEngineerMode) Then
            Dim myImage As Image = picSignature.Image
            ' The signature is drawn at its own size, placed from the picture box's height so it
            ' sits over the signature line drawn 20 px below the "Calibrated by" text.
            Dim myprintPoint As Point = New Point(CSng(ev.MarginBounds.Left + 380), CSng((yPos - picSignature.Height) + 30))
            If myImage IsNot Nothing Then
                ev.Graphics.DrawImage(myImage, myprintPoint)
            End If

            Dim myPen As Pen = New Pen(Drawing.Color.Black)
            myPen.Width = 2
            ' A 2 px line, 300 px long, starting 300 px into the margin, serves as the signature
            ' line.
            ev.Graphics.DrawLine(myPen, ev.MarginBounds.Left + 300, yPos + 20, ev.MarginBounds.Left + 300 + 300, yPos + 20)
            myPen.Dispose()

        End If

        myFont.Dispose()

    End Sub

End Class
