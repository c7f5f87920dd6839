''' <summary>
''' Shows up to eight calibration standards in a grid and lets the user ignore, restore or delete
''' whole standards or single readings. It also plots the standards with their regression line.
''' State lives in shared global arrays: gdbl_regression_OpticalDensity holds each row's average in
''' slot 0 and up to five readings in slots 1 to 5, and gint_regression_availableOD holds matching
''' flags where 1 leaves the row or reading out. Ignore and delete update those arrays and the grid,
''' recompute the row average with Average_Calculation, recount rows with Get_ActiovPoint and redraw
''' through Chart_Plot. Chart_Plot runs Window_Layout first, because Plot_Points and
''' Plot_RegressionLine each draw onto a copy of the picture's current image. The data can be
''' exported to a text file or a spreadsheet, and the form can be captured as a picture.
''' </summary>
Public Class formRegressionCurve

    ''' <summary>
    ''' Rebuilt by each Window_Layout call and set as the picture's image; Plot_Points and
    ''' Plot_RegressionLine draw on copies of it, so this bitmap keeps only what Window_Layout drew.
    ''' </summary>
    Private BitmapImage_Layout As Bitmap    'Background image for layout
    Private bgGraphic_Layout As Graphics

    Private BitmapImage_WaveIndication As Bitmap    'Background image for Wave-length indication
    Private bgGraphic_WaveIndication As Graphics
    Private mbln_selected As Boolean = False

    ''' <summary>
    ''' Count of rows in the fit, refreshed by Get_ActiovPoint after each change; Chart_Plot draws
    ''' points when it is 1 or more and the line when it is 2 or more.
    ''' </summary>
    Private mint_activePoints As Integer = 0

    ''' <summary>
    ''' Fills the grid from the global arrays and draws the chart. Editing is enabled only for
    ''' standards, and the two buttons only when the current cell is a checked row or a nonzero
    ''' reading.
    ''' </summary>
    Private Sub formRegressionCurve_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call moduleFunction.LOG(Now, System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' Assigning a value different from the control's current one raises
        ' nmcMaxAbsorbance_ValueChanged, which redraws before the grid is filled; the chart is
        ' drawn again further down.
        nmcMaxAbsorbance.Value = gsng_maximumAbsorbance
        btnIgnoreSelected.Enabled = False

        'configure the measure data view windows
        g_MyWindow.Width = picRegressionCurve.Width
        g_MyWindow.Height = picRegressionCurve.Height
        ' The chart's x range; Plot_RegressionLine runs the line out to MaxWave.
        g_MyWindow.MinWave = 0
        g_MyWindow.MaxWave = 200

        ' Columns: 0 is a True/False check, 1 the label, 2 the concentration, 3 the row average
        ' from slot 0, and 4 to 8 readings 1 to 5, so reading column c maps to slot c - 3.
        With gridAbsorbance
            .MultiSelect = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            'Add the rows
            While (.RowCount <> 8)
                .Rows.Add()
            End While
            'Put data to the data gridview
            Dim i As Integer
            Dim j As Integer
            For i = 0 To 7
                .Rows(i).Resizable = DataGridViewTriState.False
                .Rows(i).Cells(1).Value = "Standard " & i
                For j = 0 To 5
                    ' A zero slot shows as blank, except the average (j = 0) of a row whose first
                    ' reading exists: there zero means every reading is ignored, so 0 is shown.
                    If gdbl_regression_OpticalDensity(i, j) = 0 Then
                        If j = 0 AndAlso gdbl_regression_OpticalDensity(i, j + 1) <> 0 Then
                            .Rows(i).Cells(j + 3).Value = 0 'ABS AVERAGE
                        Else
                            .Rows(i).Cells(j + 3).Value = ""
                        End If
                    Else
                        .Rows(i).Cells(j + 3).Value = String.Format("{0:F4}", gdbl_regression_OpticalDensity(i, j))
                    End If
                Next
                ' Row 0 shows its concentration even when it is 0; other rows show it only when
                ' positive.
                If gdbl_regression_Concentration(i) > 0 Or i = 0 Then
                    .Rows(i).Cells(2).Value = gdbl_regression_Concentration(i)
                Else
                    .Rows(i).Cells(2).Value = ""
                End If
            Next i
            .RowHeadersVisible = False
            ' A current reading cell that holds no value is deselected.
            If .CurrentCell.ColumnIndex > 3 Then
                If gdbl_regression_OpticalDensity(.CurrentCell.RowIndex, .CurrentCell.ColumnIndex - 3) = 0 Then
                    .Rows(.CurrentCell.RowIndex).Cells(.CurrentCell.ColumnIndex).Selected = False
                Else
                    btnIgnoreSelected.Enabled = True
                End If
            End If

            For i = 0 To .ColumnCount - 1
                .Columns(i).Resizable = DataGridViewTriState.False
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        'Plot the regression points
        mint_activePoints = Get_ActiovPoint()
        Call Chart_Plot()

        btnIgnoreSelected.Enabled = False

        btnDeleteSelected.Enabled = False
        gridAbsorbance.Enabled = False
        ' With no regression points the grid is editable but both buttons stay disabled.
        If gbln_isStandard = True Then
            gridAbsorbance.Enabled = True
            If gint_regressionPoints = 0 Then Exit Sub
            Dim g As Integer = gridAbsorbance.CurrentRow.Index
            Dim t As Integer = gridAbsorbance.CurrentCell.ColumnIndex
            ' Column 0 enables the buttons only when its check is set; a reading column only when
            ' that reading is nonzero.
            If t = 0 Then
                If CBool(gridAbsorbance.Rows(g).Cells(t).Value) = True Then
                    btnIgnoreSelected.Enabled = True
                    btnDeleteSelected.Enabled = True
                End If
            ElseIf t > 3 Then
                If gdbl_regression_OpticalDensity(g, t - 3) <> 0 Then
                    btnIgnoreSelected.Enabled = True
                    btnDeleteSelected.Enabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the background for the current maximum absorbance through gf_BGW_Absorbance into a new
    ''' bitmap and shows it, dropping any points or line drawn before. Under On Error Resume Next a
    ''' failing step is skipped and the next one still runs.
    ''' </summary>
    Private Sub Window_Layout()
        On Error Resume Next
        'MODEL : Initialize the background image
        BitmapImage_Layout = New Bitmap(picRegressionCurve.Width, picRegressionCurve.Height)
        bgGraphic_Layout = Graphics.FromImage(BitmapImage_Layout)
        Call moduleFunction.gf_BGW_Absorbance(bgGraphic_Layout, gsng_maximumAbsorbance, False)

        picRegressionCurve.Image = BitmapImage_Layout
    End Sub
    ''' <summary>
    ''' Works out which buttons apply to the clicked cell and what the Ignore button says. Clicking
    ''' column 0 toggles that row's check, and checking it first unchecks the first other checked
    ''' row found, so at most one row is checked. Clicking a reading unchecks its own row so the
    ''' buttons act on the reading.
    ''' </summary>
    Private Sub gridAbsorbance_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridAbsorbance.CellClick
        Dim i As Integer = gridAbsorbance.CurrentRow.Index
        Dim j As Integer = gridAbsorbance.CurrentCell.ColumnIndex
        If i = -1 Then Exit Sub
        Dim f As Single = CSng(gdbl_regression_Concentration(i))
        Dim blnChekable As Boolean = CBool(gridAbsorbance.Rows(i).Cells(0).Value)
        btnDeleteSelected.Enabled = False
        btnIgnoreSelected.Enabled = False

        ' Rows without a first reading have nothing to act on, so their check is not toggled.
        If j = 0 AndAlso gdbl_regression_OpticalDensity(i, 1) <> 0 Then
            If blnChekable = True Then
                gridAbsorbance.Rows(i).Cells(0).Value = False
            Else
                For t = 0 To 7
                    If gridAbsorbance.Rows(t).Cells(0).Value = True Then
                        gridAbsorbance.Rows(t).Cells(0).Value = False
                        Exit For
                    End If
                Next
                gridAbsorbance.Rows(i).Cells(0).Value = True
                btnDeleteSelected.Enabled = True
                btnIgnoreSelected.Enabled = True
                ' The row flag sets the caption: 0 means the row is in the fit, so the action
                ' offered is Ignore.
                If gint_regression_availableOD(i, 0) = 0 Then btnIgnoreSelected.Text = "Ignore" Else btnIgnoreSelected.Text = "Restore"
            End If
        ElseIf j > 3 Then
            ' A reading flagged 1 is ignored, so the button offers Restore.
            If gint_regression_availableOD(i, j - 3) = 1 Then
                btnIgnoreSelected.Text = "Restore"
                btnIgnoreSelected.Enabled = True
                btnDeleteSelected.Enabled = True
                If CBool(gridAbsorbance.Rows(i).Cells(0).Value) = True Then
                    mbln_selected = False
                    gridAbsorbance.Rows(i).Cells(0).Value = mbln_selected
                End If
            ElseIf gdbl_regression_OpticalDensity(i, j - 3) <> 0 Then
                btnIgnoreSelected.Text = "Ignore"
                btnIgnoreSelected.Enabled = True
                btnDeleteSelected.Enabled = True
                If CBool(gridAbsorbance.Rows(i).Cells(0).Value) = True Then
                    mbln_selected = False
                    gridAbsorbance.Rows(i).Cells(0).Value = mbln_selected
                End If
            ElseIf blnChekable = True Then
                ' The buttons act on the current cell, so it goes back to the checked row's box.
                gridAbsorbance.CurrentCell = gridAbsorbance.Rows(i).Cells(0)
                btnIgnoreSelected.Enabled = True
                btnDeleteSelected.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flips the 0/1 flag of the current row (column 0) or reading (columns 4 on), then recounts
    ''' and replots. Only a reading change alters the row average; flipping the row flag only takes
    ''' the row in or out of the count, the plot and the export.
    ''' </summary>
    Private Sub btnIgnoreSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIgnoreSelected.Click
        Dim r As Integer = gridAbsorbance.CurrentRow.Index
        Dim c As Integer = gridAbsorbance.CurrentCell.ColumnIndex
        Dim i As Integer = 0
        Dim d As Double = 0

        If c = 0 Then
            gint_regression_availableOD(r, c) = 1 - gint_regression_availableOD(r, c)
            ' Choose is 1-based: flag 0 gives Ignore, flag 1 (now left out) gives Restore.
            btnIgnoreSelected.Text = Choose(gint_regression_availableOD(r, c) + 1, "Ignore", "Restore")
        ElseIf c > 3 Then
            gint_regression_availableOD(r, c - 3) = 1 - gint_regression_availableOD(r, c - 3)
            btnIgnoreSelected.Text = Choose(gint_regression_availableOD(r, c - 3) + 1, "Ignore", "Restore")
            ' Example: readings 0.2, 0.3 and 0.4 with 0.4 now ignored give (0.2 + 0.3) / 2 = 0.25.
            ' If every reading is ignored the average is 0, which drops the row from the fit and
            ' shows 0.
            d = Average_Calculation(r)
            If d = 0 Then
                gdbl_regression_OpticalDensity(r, 0) = 0
                gridAbsorbance.Rows(r).Cells(3).Value = 0
            Else
                gdbl_regression_OpticalDensity(r, 0) = d
                gridAbsorbance.Rows(r).Cells(3).Value = String.Format("{0:F4}", d)
            End If
        End If
        mint_activePoints = Get_ActiovPoint()
        gridAbsorbance.Refresh()
        Call Chart_Plot()
    End Sub
    ''' <summary>
    ''' Averages the row's readings whose flag is 0, stopping at the first empty slot because
    ''' readings are kept packed from slot 1. A flag of 1 adds nothing to either the sum or the
    ''' count, so flags must stay 0 or 1. Returns 0 when no reading counts.
    ''' </summary>
    Private Function Average_Calculation(ByVal iRow As Integer) As Double
        Average_Calculation = 0
        Dim valid As Integer = 0
        For i As Integer = 1 To 5
            If gdbl_regression_OpticalDensity(iRow, i) <> 0 Then
                Average_Calculation = Average_Calculation + gdbl_regression_OpticalDensity(iRow, i) * (1 - gint_regression_availableOD(iRow, i))
                valid = valid + (1 - gint_regression_availableOD(iRow, i))
            Else
                Exit For
            End If
        Next
        If valid = 0 Then Return 0
        Return Average_Calculation / valid
    End Function
    ''' <summary>
    ''' Rebuilds the chart from scratch on every call. With fewer than two rows in the fit no line
    ''' is drawn, so the regression globals are zeroed and their fields cleared; a single row is
    ''' still drawn as a point.
    ''' </summary>
    Private Sub Chart_Plot()
        Call Window_Layout()
        If mint_activePoints >= 1 Then Call Plot_Points()
        If mint_activePoints >= 2 Then Call Plot_RegressionLine()

        If mint_activePoints < 2 Then
            gdbl_regressionCoefficient = 0
            txtCoefficientDetermination.Text = ""
            gdbl_regressionIntercept = 0
            textboxIntercept.Text = ""
            gdbl_regressionSlope = 0
            textboxSlope.Text = ""
            txtRegressionEquation.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Redraws only once the form's window exists, so a change raised while the form is being built
    ''' draws nothing.
    ''' </summary>
    Private Sub checkboxShowPoint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsHandleCreated = False Then
        Else
            Call Chart_Plot()
        End If
    End Sub
    ''' <summary>
    ''' Same guard as checkboxShowPoint_CheckedChanged.
    ''' </summary>
    Private Sub checkboxShowLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsHandleCreated = False Then
        Else
            Call Chart_Plot()
        End If
    End Sub
    ''' <summary>
    ''' Writes the y-axis label on top of the image each time the box paints. After the translate
    ''' and the 270 degree rotation, the point (-200, 2) lands 2 pixels from the left and 280 down,
    ''' and the text runs upward from there.
    ''' </summary>
    Private Sub picRegressionCurve_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picRegressionCurve.Paint
        e.Graphics.TranslateTransform(0, 80)
        e.Graphics.RotateTransform(270)
        Using labelFont As New Font("Serif", 10)
            e.Graphics.DrawString("Absorbance (1 mm)", labelFont, Brushes.Black, -200, 2)
        End Using
    End Sub
    ''' <summary>
    ''' Copies the current image and marks each row in the fit at (concentration, average) through
    ''' gf_Draw_Point. The 0.001 scale makes each drawing unit a thousandth of a pixel for those
    ''' calls. The skip test matches Get_ActiovPoint's, so the points drawn match mint_activePoints.
    ''' </summary>
    Private Sub Plot_Points()
        '   Put the points on the background image
        Dim BitmapImage_Point As Bitmap = New Bitmap(picRegressionCurve.Image)
        Dim bgGraphic_Point As Graphics = Graphics.FromImage(BitmapImage_Point)
        bgGraphic_Point.ResetTransform()
        bgGraphic_Point.ScaleTransform(0.001, 0.001)
        Dim normalPen As Pen = New Pen(Brushes.Black)
        normalPen.Width = 1

        normalPen.LineJoin = System.Drawing.Drawing2D.LineJoin.Round

        '  plot every effective point in the buffer.

        For i As Integer = 0 To 7
            If gdbl_regression_OpticalDensity(i, 0) * (1 - gint_regression_availableOD(i, 0)) = 0 Then Continue For

            Dim x As Single
            Dim y As Single
            x = CSng(gdbl_regression_Concentration(i))
            y = CSng(gdbl_regression_OpticalDensity(i, 0))
            Call moduleFunction.gf_Draw_Point(bgGraphic_Point, gsng_maximumAbsorbance, normalPen, x, y)
        Next i
        ' The field shows the global point count, not the number of points drawn here.
        txtPoints.Text = CStr(gint_regressionPoints)
        picRegressionCurve.Image = BitmapImage_Point
    End Sub
    ''' <summary>
    ''' After gf_Regression_Equation runs, reads the intercept, slope and R-squared globals, shows
    ''' them to four places, builds the equation text, and draws the line clipped to the plotted
    ''' absorbance range.
    ''' </summary>
    Private Sub Plot_RegressionLine()
        gdbl_regressionCoefficient = 0
        Call moduleFunction.gf_Regression_Equation()


        textboxIntercept.Text = String.Format("{0:F4}", gdbl_regressionIntercept)
        textboxSlope.Text = String.Format("{0:F4}", gdbl_regressionSlope)
        txtCoefficientDetermination.Text = String.Format("{0:F4}", gdbl_regressionCoefficient)
        txtPoints.Text = CStr(gint_regressionPoints)
        ' A slope of 0 gives just "Y = ". A negative intercept loses its sign in the text so the
        ' equation reads with a minus: slope 0.0050 and intercept -0.0123 give "Y = 0.0050 X -
        ' 0.0123".
        If gdbl_regressionSlope = 0 Then
            txtRegressionEquation.Text = "Y = "
        ElseIf gdbl_regressionIntercept = 0 Then
            txtRegressionEquation.Text = "Y = " & textboxSlope.Text & " X"
        ElseIf gdbl_regressionIntercept > 0 Then
            txtRegressionEquation.Text = "Y = " & textboxSlope.Text & " X + " & textboxIntercept.Text
        Else
            txtRegressionEquation.Text = "Y = " & textboxSlope.Text & " X - " & textboxIntercept.Text.Substring(1)
        End If

        'Put the regression line on the background image
        Dim BitmapImage_RegressionLine As Bitmap = New Bitmap(picRegressionCurve.Image)
        Dim bgGraphic_RegressionLine As Graphics = Graphics.FromImage(BitmapImage_RegressionLine)
        bgGraphic_RegressionLine.ResetTransform()
        bgGraphic_RegressionLine.ScaleTransform(0.001, 0.001)
        Dim Pen_Regression As Pen = New Pen(Brushes.YellowGreen)
        Pen_Regression.Width = 1
        Pen_Regression.LineJoin = System.Drawing.Drawing2D.LineJoin.Round

        'Draw the Regression line start point:

        Dim x1 As Single = 0
        ' The line runs from x = 0 to x = MaxWave, and each end whose y falls below 0 or above the
        ' maximum absorbance is moved along the line to that edge. Example: intercept -0.1, slope
        ' 0.01, maximum 1.5: the start moves to (10, 0), and the end, 1.9 at x = 200, moves to
        ' (160, 1.5).
        Dim y1 As Single = CSng(gdbl_regressionIntercept)
        If y1 < 0 Then
            y1 = 0
            x1 = CSng((y1 - gdbl_regressionIntercept) / gdbl_regressionSlope)
        ElseIf y1 > gsng_maximumAbsorbance Then
            y1 = gsng_maximumAbsorbance
            x1 = CSng((y1 - gdbl_regressionIntercept) / gdbl_regressionSlope)
        End If

        Dim x2 As Single = g_MyWindow.MaxWave
        Dim y2 As Single = CSng(gdbl_regressionSlope * x2 + gdbl_regressionIntercept)
        If y2 < 0 Then
            y2 = 0
            x2 = CSng((y2 - gdbl_regressionIntercept) / gdbl_regressionSlope)
        ElseIf y2 > gsng_maximumAbsorbance Then
            y2 = gsng_maximumAbsorbance
            x2 = CSng((y2 - gdbl_regressionIntercept) / gdbl_regressionSlope)
        End If
        Call moduleFunction.gf_Draw_Line(bgGraphic_RegressionLine, gsng_maximumAbsorbance, Pen_Regression, x1, y1, x2, y2)
        picRegressionCurve.Image = BitmapImage_RegressionLine

    End Sub
    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes the checked row's readings (column 0, only when its check is set) or one reading
    ''' (columns 4 on), updating arrays, grid and counts, then replots. Deleting a row clears its
    ''' readings, average and flags but keeps its concentration, and lowers gint_regressionPoints by
    ''' one.
    ''' </summary>
    Private Sub btnDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSelected.Click
        Dim r As Integer = gridAbsorbance.CurrentRow.Index
        Dim c As Integer = gridAbsorbance.CurrentCell.ColumnIndex
        Dim d As Double = 0

        If (c = 0 AndAlso gridAbsorbance.Rows(r).Cells(c).Value) Then
            Dim hi As Integer
            For hi = 0 To 5
                gint_regression_availableOD(r, hi) = 0
                gdbl_regression_OpticalDensity(r, hi) = 0
                gridAbsorbance.Rows(r).Cells(hi + 3).Value = ""
            Next
            gridAbsorbance.Rows(r).Cells(c).Value = False
            btnDeleteSelected.Enabled = False
            btnIgnoreSelected.Enabled = False
            gint_regressionPoints = gint_regressionPoints - 1
        ElseIf c > 3 Then
            ' Later readings shift left, each with its flag, to stay packed from slot 1 as
            ' Average_Calculation needs. Example: readings 0.2, 0.3, 0.4; deleting 0.3 (t = 2)
            ' leaves 0.2, 0.4 and an empty slot 3. The loop stops at slot 5, so t + 1 never passes
            ' the last slot.
            Dim t As Integer = c - 3
            If t < 5 Then
                While gdbl_regression_OpticalDensity(r, t + 1) <> 0
                    gint_regression_availableOD(r, t) = gint_regression_availableOD(r, t + 1)
                    gdbl_regression_OpticalDensity(r, t) = gdbl_regression_OpticalDensity(r, t + 1)
                    gridAbsorbance.Rows(r).Cells(t + 3).Value = gdbl_regression_OpticalDensity(r, t)
                    t = t + 1

                    If t = 5 Then Exit While
                End While
            End If
            If t > 5 Then t = 5
            gdbl_regression_OpticalDensity(r, t) = 0
            gint_regression_availableOD(r, t) = 0

            gridAbsorbance.Rows(r).Cells(t + 3).Value = ""
            d = Average_Calculation(r)

            gdbl_regression_OpticalDensity(r, 0) = d
            ' An average of 0 with no first reading means the row is now empty, so it leaves the
            ' point count; with readings left, 0 means they are all ignored.
            If d = 0 Then
                If gdbl_regression_OpticalDensity(r, 1) = 0 Then
                    gridAbsorbance.Rows(r).Cells(3).Value = ""
                    gint_regressionPoints = gint_regressionPoints - 1
                    txtPoints.Text = CStr(gint_regressionPoints)
                Else
                    gridAbsorbance.Rows(r).Cells(3).Value = 0
                End If
            Else
                gridAbsorbance.Rows(r).Cells(3).Value = String.Format("{0:F4}", d)
            End If
        Else
            Exit Sub
        End If
        If c = 0 Then
            btnDeleteSelected.Enabled = False
            btnIgnoreSelected.Enabled = False
        Else
            ' The current cell now holds whatever reading shifted into it, so the buttons follow
            ' that reading's flag and value.
            If gint_regression_availableOD(r, c - 3) = 0 Then btnIgnoreSelected.Text = "Ignore" Else btnIgnoreSelected.Text = "Restore"
            If gdbl_regression_OpticalDensity(r, c - 3) = 0 Then
                btnDeleteSelected.Enabled = False
                btnIgnoreSelected.Enabled = False
            Else
                btnIgnoreSelected.Enabled = True
                btnDeleteSelected.Enabled = True
            End If
        End If
        mint_activePoints = Get_ActiovPoint()
        txtPoints.Text = CStr(gint_regressionPoints)
        Me.Refresh()
        Call Chart_Plot()
    End Sub
    ''' <summary>
    ''' Paints ignored readings, and the label cell of a left-out row, with a red cross over the
    ''' cell, using the selection colours when it is the current cell. Setting Handled stops the
    ''' grid painting those cells itself; other cells keep the default painting.
    ''' </summary>
    Private Sub gridAbsorbance_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles gridAbsorbance.CellPainting
        If e.RowIndex < 0 Then Exit Sub
        Dim doesDraw As Boolean = False
        If e.ColumnIndex > 3 Then
            If gint_regression_availableOD(e.RowIndex, e.ColumnIndex - 3) = 1 Then doesDraw = True
        ElseIf e.ColumnIndex = 1 Then
            If gint_regression_availableOD(e.RowIndex, e.ColumnIndex - 1) = 1 Then doesDraw = True
        End If
        If doesDraw = True Then
            'Draw the background color according the DataGridView
            Dim myspace As New Rectangle(e.CellBounds.X - 1, e.CellBounds.Y - 1, e.CellBounds.Width, e.CellBounds.Height)
            Dim brush1 As SolidBrush = New SolidBrush(e.CellStyle.BackColor)
            Dim brush2 As SolidBrush = New SolidBrush(gridAbsorbance.GridColor)
            Dim brushSelected As SolidBrush = New SolidBrush(e.CellStyle.ForeColor)
            Dim mypen As New Pen(brush2)
            mypen.Width = 1 / 2
            Dim pen2 As New Pen(Color.Red)
            mypen.Width = 1 / 2
            If e.ColumnIndex = gridAbsorbance.CurrentCell.ColumnIndex And e.RowIndex = gridAbsorbance.CurrentCell.RowIndex Then
                brush1.Color = e.CellStyle.SelectionBackColor
                brushSelected.Color = e.CellStyle.SelectionForeColor
            End If
            Try
                e.Graphics.FillRectangle(brush1, e.CellBounds)
                e.Graphics.DrawLine(pen2, e.CellBounds.Left - 1, e.CellBounds.Top - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                e.Graphics.DrawLine(pen2, e.CellBounds.Left - 1, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Top - 1)

                e.Graphics.DrawRectangle(mypen, myspace)

                ' The text is centred in the cell by its measured size, shifted one pixel left.
                If e.Value IsNot Nothing Then e.Graphics.DrawString(CStr(e.Value), e.CellStyle.Font, brushSelected, e.CellBounds.X + (e.CellBounds.Width - e.Graphics.MeasureString(CStr(e.Value), e.CellStyle.Font).Width) / 2 - 1, e.CellBounds.Y + (e.CellBounds.Height - e.Graphics.MeasureString(CStr(e.Value), e.CellStyle.Font).Height) / 2, StringFormat.GenericDefault)
                e.Handled = True
            Finally
                mypen.Dispose()
                brush2.Dispose()
                brush1.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Captures the screen area the form covers, so anything on top of it is captured too. It
    ''' copies the picture to the clipboard, saves it as PNG in the archive folder and opens it in
    ''' Paint. A caption of "Regression Curve" gives the name prefix, then "RegressionCurve", an
    ''' underscore and a yyyyMMddHHmmss time stamp.
    ''' </summary>
    Private Sub buttonSaveGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSaveGraphic.Click
        Dim bmp1 As New Bitmap(Bounds.Width, Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim g1 As Graphics = Graphics.FromImage(bmp1)
        g1.CopyFromScreen(Bounds.X, Bounds.Y, 0, 0, Size, CopyPixelOperation.SourceCopy)
        Dim myFileName As String = Text
        myFileName = Join(Split(myFileName, " "), "")
        myFileName = gstr_fileNameScreenCapture & myFileName & "_" & Now.ToString("yyyyMMddHHmmss") & ".png"
        Clipboard.SetDataObject(bmp1, True)


        ' Joined with the system's own separator: the picture is written outside the file calls
        ' that take a backslash on every system.
        myFileName = IO.Path.Combine(gstr_archiveFolder_Data, myFileName)
        bmp1.Save(myFileName, Drawing.Imaging.ImageFormat.Png)
        System.Diagnostics.Process.Start("mspaint.exe", myFileName)
        bmp1.Dispose()
        g1.Dispose()
    End Sub
    ''' <summary>
    ''' Writes the fit results and every row in the fit, with its concentration, average and kept
    ''' readings. When gbln_noExcel is set the output is a tab-separated text file opened in
    ''' Notepad, otherwise a new visible Excel workbook. The form is disabled and DoEvents lets it
    ''' repaint so while it works; gbln_measuredDataArchived is set afterwards.
    ''' </summary>
    Private Sub btnExportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportData.Click
        If gint_regressionPoints = 0 Then Exit Sub
        Me.Enabled = False
        Application.DoEvents()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim p As Integer = 0
        Dim t As Integer = gint_regressionPoints
        Dim u As Integer = 0
        Dim maxCounts As Integer = 1
        Dim g(7, 5) As Double

        ' Rows in the fit (nonzero average, row not ignored) are packed into g from row 0, u of
        ' them, in the order of the concentrations written below. Only readings that are not
        ' ignored are kept, packed from slot 1. maxCounts is the most readings kept in any row,
        ' and at least 1.
        For i = 0 To 7
            If gdbl_regression_OpticalDensity(i, 0) * (1 - gint_regression_availableOD(i, 0)) <> 0 Then
                g(u, 0) = gdbl_regression_OpticalDensity(i, 0)
                k = 1
                ' Example: a row with readings 0.5 (ignored), 0.6 and 0.7 packs as g(u, 1) = 0.6
                ' and g(u, 2) = 0.7, with k ending at 3, so maxCounts becomes at least 2.
                For j = 1 To 5
                    If (1 - gint_regression_availableOD(i, j)) * gdbl_regression_OpticalDensity(i, j) = 0 Then Continue For
                    g(u, k) = gdbl_regression_OpticalDensity(i, j)
                    k = k + 1
                Next
                u = u + 1
                If (k - 1) > maxCounts Then maxCounts = (k - 1)
            End If
        Next
        Dim FilePath As String = ""

        'write to notepad
        If gbln_noExcel = True Then
            ' Layout: three result lines, then the concentrations, the averages, and one line per
            ' reading number with the packed readings, a zero shown as an empty column.
            ' Concentrations use the same row test as the packing loop, so they line up with the
            ' averages.
            FilePath = gstr_fileNameReport & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"
            Dim objWriter As New System.IO.StreamWriter(FilePath)
            'Write coefficient data
            Dim strLine As String = ""
            strLine = "R-squared"
            strLine = strLine & vbTab & vbTab & String.Format("{0:F4}", gdbl_regressionCoefficient)
            objWriter.WriteLine(strLine)

            strLine = "Intercept"
            strLine = strLine & vbTab & vbTab & String.Format("{0:F4}", gdbl_regressionIntercept)
            objWriter.WriteLine(strLine)

            strLine = "Slope"
            strLine = strLine & vbTab & vbTab & vbTab & String.Format("{0:F4}", gdbl_regressionSlope)
            strLine = strLine & vbCr & vbCr & vbLf
            objWriter.WriteLine(strLine)
            'Write Absorbance Data
            strLine = "Concentration"
            For i = 0 To 7
                If gdbl_regression_OpticalDensity(i, 0) * (1 - gint_regression_availableOD(i, 0)) <> 0 Then strLine = strLine & vbTab & vbTab & gdbl_regression_Concentration(i).ToString
            Next
            objWriter.WriteLine(strLine)
            strLine = "Ave Absorbance"
            For i = 0 To u - 1
                strLine = strLine & vbTab & vbTab & String.Format("{0:F4}", g(i, 0))
            Next
            strLine = strLine & vbCr & vbCr & vbLf
            objWriter.WriteLine(strLine)
            For j = 1 To maxCounts
                strLine = j.ToString & vbTab

                For i = 0 To u - 1
                    If g(i, j) = 0 Then
                        strLine = strLine & vbTab & vbTab
                    Else
                        strLine = strLine & vbTab & vbTab & String.Format("{0:F4}", g(i, j))
                    End If
                Next
                objWriter.WriteLine(strLine)
            Next
            objWriter.Close()

            System.Diagnostics.Process.Start("notepad.exe", FilePath)
            objWriter.Dispose()

        Else
            'write to excel
            FilePath = gstr_fileNameReport & "_" & Me.Text
            ' Results go in rows 1 to 3, concentrations in row 4 and averages in row 5 from column
            ' B; reading number j goes in row 5 + j, and a zero reading leaves its cell empty.
            Dim pExcel As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass()
            pExcel.Workbooks.Add()
            pExcel.Cells(1, 1) = "R-squared"
            pExcel.Cells(1, 2) = gdbl_regressionCoefficient
            pExcel.Cells(2, 1) = "Intercept"
            pExcel.Cells(2, 2) = gdbl_regressionIntercept
            pExcel.Cells(3, 1) = "Slope "
            pExcel.Cells(3, 2) = gdbl_regressionSlope
            pExcel.Cells(4, 1) = "Concentration"
            j = 0
            For i = 0 To 7
                If gdbl_regression_OpticalDensity(i, 0) * (1 - gint_regression_availableOD(i, 0)) <> 0 Then
                    pExcel.Cells(4, j + 2) = gdbl_regression_Concentration(i)
                    j = j + 1
                End If
            Next
            pExcel.Cells(5, 1) = "Ave Absorbance"
            For i = 0 To u - 1
                pExcel.Cells(5, i + 2) = g(i, 0)
            Next
            For j = 1 To maxCounts
                pExcel.Cells(5 + j, 1) = j
                For i = 0 To u - 1
                    If g(i, j) <> 0 Then
                        pExcel.Cells(5 + j, i + 2) = g(i, j)
                    End If
                Next
            Next
            pExcel.Visible = True
            ' The workbook stays open in the visible Excel for the user; the form only drops its
            ' reference.
            pExcel = Nothing
        End If
        gbln_measuredDataArchived = True
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Sets the plotted maximum absorbance from the control and redraws. At exactly 1.0 the step
    ''' changes: a step down becomes 0.9 with a 0.1 increment, a step up becomes 1.5 with a 0.5
    ''' increment. Setting Value here raises the handler once more, but that nested call sets the
    ''' same value again, which raises no further event, so the chart is drawn twice.
    ''' </summary>
    Private Sub nmcMaxAbsorbance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcMaxAbsorbance.ValueChanged
        If gsng_maximumAbsorbance = 1.0 Then 'Zoom out
            If gsng_maximumAbsorbance > nmcMaxAbsorbance.Value Then
                nmcMaxAbsorbance.Increment = 0.1
                nmcMaxAbsorbance.Value = gsng_maximumAbsorbance - 0.1
            Else
                nmcMaxAbsorbance.Increment = 0.5
                nmcMaxAbsorbance.Value = gsng_maximumAbsorbance + 0.5
            End If
        End If
        gsng_maximumAbsorbance = nmcMaxAbsorbance.Value
        Call Window_Layout()
        Call Chart_Plot()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Counts rows in the fit: a nonzero average whose row flag is 0. Plot_Points and the export
    ''' use the same test.
    ''' </summary>
    Private Function Get_ActiovPoint() As Integer
        Get_ActiovPoint = 0
        Dim i As Integer = 0
        While (i < 8)
            If (1 - gint_regression_availableOD(i, 0)) * gdbl_regression_OpticalDensity(i, 0) <> 0 Then Get_ActiovPoint = Get_ActiovPoint + 1
            i = i + 1
        End While
    End Function

End Class
