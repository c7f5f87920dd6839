Imports System.IO
Imports System.Globalization
Public Class formHistoryCurves
#Region "Member Variables"
    Private m_extension As String = String.Empty
    Private m_isOpen As Boolean = False
#End Region
#Region "Properties"

#End Region

#Region "Form Events"
    ''' <summary>
    ''' The main menu comes back only when the dialog closes without opening an analysis screen.
    ''' btnOpen_Click sets m_isOpen first.
    ''' </summary>
    Private Sub formHistoryCurves_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Disposed
        If m_isOpen = False Then
            formMainMenu.Show()
            formMainMenu.BringToFront()
        End If
    End Sub

    Private Sub formHistoryCurves_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)
        With gridList_FileNames
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Font = New Font("Serif", 9.75)
            Dim checkboxColumn As New DataGridViewCheckBoxColumn
            checkboxColumn.FlatStyle = FlatStyle.Standard
            .Columns.Add(checkboxColumn)
            ' The column names are not used elsewhere; the code reaches the columns by index: 0
            ' for the checkbox, 1 for the date, 2 for the path.
            .Columns.Add("abc0", "Date Time") 'Add column this way and you can then treat the col as any other column:
            .Columns.Add("abc1", "File Name") 'Add column this way and you can then treat the col as any other column:
            .Columns(0).Width = 30
            .Columns(1).Width = 293
            .Columns(2).Width = 300
            .Columns(2).Visible = False
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
        Dim strFolder As String = gstr_archiveFolder_Data & "\"
        Dim str As String
        For Each d As String In My.Computer.FileSystem.GetDirectories(strFolder)
            str = d
            str = str.Substring(strFolder.Length)
            ' The current instrument's folder goes to the top so that index 0 selects it by
            ' default.
            If str = g_systemConfiguration.serialNumber Then
                str = str & " (Current)"
                cboUSB_List.Items.Insert(0, str)
            Else
                cboUSB_List.Items.Add(str)
            End If
        Next
        ' Changing the selection runs List_Curves. The application is selected last so that the
        ' listing runs with both the folder and the extension set.
        If cboUSB_List.Items.Count > 0 Then cboUSB_List.SelectedIndex = 0
        cboApplications.SelectedIndex = 0
        ' Setting this value raises dtpBegin_ValueChanged, which lists the curves again from this
        ' date on.
        dtpBegin.Value = "1/1/2011"
        dtpBegin.MaxDate = dtpEnd.Value
        dtpEnd.MinDate = dtpBegin.Value
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        gbln_viewHistory = True
        g_isFormLoading = True
        ' Rows are inserted at the top in List_Curves, so walking from the bottom adds the paths
        ' oldest first. g_listFileName is appended to and not cleared here.
        For iCount As Integer = gridList_FileNames.Rows.Count - 1 To 0 Step -1
            If gridList_FileNames.Rows(iCount).Cells(0).Value = True Then
                g_listFileName.Add(gridList_FileNames.Rows(iCount).Cells(2).Value)
            End If
        Next

        ' These cases must match the item texts set in the designer exactly, spelling included.
        Select Case cboApplications.Text
            Case "Nucleic Acid"
                formDNA.Show()
            Case "UV-VIS"
                formUV_VIS.Show()
            Case "Cell Cultures"
                formCell.Show()
            Case "Micro Array"
                formMicroArray.Show()
            Case "Labeled Proteins"
                formLabeledProteins.Show()
            Case "Protein A280"
                formProA280.Show()
            Case "Protein BCA"
                gint_ProteinType = BCA
                formProteinAssay.Text = "Protein BCA Assay"
                formProteinAssay.Show()
            Case "Protein Loway"
                gint_ProteinType = LOWRY
                formProteinAssay.Text = "Protein Lowry Assay"
                formProteinAssay.Show()
            Case "Protein Bradford"
                gint_ProteinType = BRADFORD
                formProteinAssay.Text = "Protein Bradford Assay"
                formProteinAssay.Show()
            Case Else
        End Select
        m_isOpen = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        m_isOpen = False
        Me.Close()
    End Sub

    Private Sub cboApplications_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboApplications.SelectedIndexChanged
        cboMethods.Items.Clear()
        cboMethods.Text = String.Empty
        cboMethods.Enabled = False
        chkSelectAll.Checked = False
        lblNumberFiles.Text = CStr(0)

        ' These indexes must follow the order of cboApplications.Items.
        Select Case cboApplications.SelectedIndex
            Case 0 'DNA
                m_extension = ".dna"
            Case 1 'UV-VIS
                cboMethods.Items.Add("Both")
                cboMethods.Items.Add("1 mm")
                cboMethods.Items.Add("0.2 mm")
                cboMethods.SelectedIndex = 0
                cboMethods.Enabled = True
                m_extension = ".uv"
            Case 2 'Cell Culture
                m_extension = ".cell"
            Case 3 'Micro Array
                m_extension = ".micro"
            Case 4 'Labeled Proteins
                m_extension = ".labeled"
            Case 5 'Protein A280
                m_extension = ".pro"
            Case 6 'Protein BCA
                m_extension = ".bca"
            Case 7 'Protein Loway
                m_extension = ".loway"
            Case 8 'Protein Bradford
                m_extension = ".bradford"
            Case Else
        End Select
        List_Curves()
    End Sub

    Private Sub cboMethods_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMethods.SelectedIndexChanged
        ' The index chooses both the file extension and gint_scanType, so the three method items
        ' must stay in this order.
        If cboMethods.SelectedIndex = 0 Then
            m_extension = ".uv"
            gint_scanType = 2

        ElseIf cboMethods.SelectedIndex = 1 Then
            m_extension = ".uv1"
            gint_scanType = 4

        ElseIf cboMethods.SelectedIndex = 2 Then
            m_extension = ".uv2"
            gint_scanType = 3

        End If
        List_Curves()
    End Sub

    Private Sub chkSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAll.Click
        If chkSelectAll.Checked = True Then
            For iCount As Integer = 0 To gridList_FileNames.Rows.Count - 1 Step 1
                gridList_FileNames.Rows(iCount).Cells(0).Value = True
            Next
            lblNumberFiles.Text = gridList_FileNames.Rows.Count.ToString
        Else
            For iCount As Integer = 0 To gridList_FileNames.Rows.Count - 1 Step 1
                gridList_FileNames.Rows(iCount).Cells(0).Value = False
            Next
            lblNumberFiles.Text = CStr(0)
        End If
    End Sub

    ''' <summary>
    ''' Each picker bounds the other so that the start date never passes the end date.
    ''' </summary>
    Private Sub dtpBegin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpBegin.ValueChanged
        dtpEnd.MinDate = dtpBegin.Value
        List_Curves()
    End Sub

    Private Sub dtpEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEnd.ValueChanged
        dtpBegin.MaxDate = dtpEnd.Value
        List_Curves()
    End Sub

    Private Sub gridList_FileNames_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridList_FileNames.CellClick
        If (e.ColumnIndex <> 0) Or (e.RowIndex = -1) Then Exit Sub
        ' EditMode is EditProgrammatically, so clicking the checkbox cell does not change it by
        ' itself. The toggle and the recount of checked rows happen here instead.
        gridList_FileNames.Rows(e.RowIndex).Cells(0).Value = Not gridList_FileNames.Rows(e.RowIndex).Cells(0).Value
        Dim iCount As Int32 = 0
        For x As Int32 = 0 To gridList_FileNames.Rows.Count - 1
            If gridList_FileNames.Rows(x).Cells(0).Value = True Then iCount += 1
        Next
        If iCount = gridList_FileNames.Rows.Count Then
            chkSelectAll.Checked = True
        Else
            chkSelectAll.Checked = False
        End If
        lblNumberFiles.Text = iCount.ToString
    End Sub

    ''' <summary>
    ''' The Open button's enabled state follows this label's text alone. Any code that changes the
    ''' checked rows must also update lblNumberFiles, or Open stays enabled or disabled wrongly.
    ''' </summary>
    Private Sub lblNumberFiles_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumberFiles.TextChanged
        If lblNumberFiles.Text = "0" Then
            btnOpen.Enabled = False
        Else
            btnOpen.Enabled = True
        End If
    End Sub
#End Region

#Region "Methods"
    '''
    ''' <summary>
    ''' Use to check if the Date and Time of a file is within the range of scan date begin and end. 
    ''' </summary>
    ''' <param name="sDate">The Date and Time of a file. The Date and Time format of the file is diferrent from the edit box of 
    ''' scan date begin and end</param>
    ''' <returns>Return "True" if the Date and Time of the file is in the scan date range otherwise 
    ''' return "False"</returns>
    ''' <remarks></remarks>
    ''' 
    Private Function Compare_Date(ByVal sDate As String) As Boolean
        'the string format of the date in the file name is "yyyymmddhhmmss"
        'but we need it as a DateTime type to compare with 2 instance of the edit box datetime begin and end
        'so we must: 
        'change the string to "dd/mm/yyyy"
        'change string to DataTime type
        sDate = sDate.Substring(6, 2) & "/" & sDate.Substring(4, 2) & "/" & sDate.Substring(0, 4)
        ' Only the date part of the file name is compared, so the file's time is midnight. A file
        ' from the same day as dtpEnd still passes while dtpEnd carries a later time of day.
        Dim DateTimeFile As DateTime = DateTime.ParseExact(sDate, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)

        'get the date from the datetimeBegin control
        Dim dtBegin As DateTime = dtpBegin.Value
        'get the date from the datetimeEnd control
        Dim dtEnd As DateTime = dtpEnd.Value

        Dim result1 As Integer = DateTime.Compare(dtBegin, DateTimeFile)
        If result1 = 1 Then ' the date time of file is earlier then the date time begin
            Return False
        End If

        Dim result2 As Integer = DateTime.Compare(dtEnd, DateTimeFile)
        If result2 = -1 Then 'the date time file is later then the date time end
            Return False
        End If

        Return True ' it is betwen the date time begine and end
    End Function

    Private Sub List_Curves()
        gridList_FileNames.Rows.Clear() 'remove all of the previous record in the grid
        chkSelectAll.Checked = False
        lblNumberFiles.Text = CStr(0)
        Dim sExtension As String
        Dim sFileName As String
        Dim sPath As String = cboUSB_List.Text
        ' The " (Current)" marker is display text only and must be removed to get the folder name
        ' back.
        If sPath.Contains("(Current)") Then sPath = sPath.Replace(" (Current)", "")
        sPath = gstr_archiveFolder_Data & "\" & sPath & "\"
        ' Taken in name order (the timestamp), so that inserting each at the top lists the newest first.
        For Each sFile As String In My.Computer.FileSystem.GetFiles(sPath).OrderBy(Function(name) name, StringComparer.Ordinal)
            sExtension = Path.GetExtension(sFile)
            If sExtension = m_extension Then
                'read all of the file, check if the date of the file is within the range of date time from
                'and we have to check if the file is a real file not a html code file
                sFileName = Path.GetFileName(sFile)
                ' Only files whose name has "5" as its 15th character are listed, the first 14
                ' being the timestamp yyyyMMddHHmmss. Mid gives "" for a shorter name.
                If Mid(sFileName, 15, 1) = "5" Then
                    'if the date time of the file name is within range
                    If Compare_Date(sFileName) = True Then
                        'insert at the first line of the list control
                        gridList_FileNames.Rows.Insert(0)
                        ' The hidden column 2 keeps the full path that btnOpen_Click reads. Column
                        ' 1 is for display only.
                        gridList_FileNames.Rows(0).Cells(2).Value = sFile

                        sFile = sFile.Substring(sPath.Length)
                        ' The name "yyyyMMddHHmmss..." is shown as "dd/MM/yyyy HH:mm:ss".
                        sFile = sFile.Substring(6, 2) & "/" & sFile.Substring(4, 2) & "/" & sFile.Substring(0, 4) & " " & _
                            sFile.Substring(8, 2) & ":" & sFile.Substring(10, 2) & ":" & sFile.Substring(12, 2)
                        gridList_FileNames.Rows(0).Cells(1).Value = sFile
                    End If
                End If
            End If
        Next
        ' From 10 rows on, column 1 shrinks by 18 pixels. 30 + 275 = 305 leaves room for the
        ' vertical scroll bar inside the 326-pixel grid.
        If gridList_FileNames.Rows.Count >= 10 Then
            gridList_FileNames.Columns(1).Width = 275
        Else
            gridList_FileNames.Columns(1).Width = 293
        End If
        lblTotalFiles.Text = gridList_FileNames.Rows.Count.ToString
    End Sub

    Private Sub cboUSB_List_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUSB_List.SelectedIndexChanged
        List_Curves()
    End Sub

#End Region
End Class
