''' <summary>
''' Lists the dyes held in the global g_strDye array in a read-only grid, where each grid row index
''' equals its array index. Add and Edit fill in formDyeEditor and disable this form while it is
''' shown. Delete removes the row and shifts the array to match, setting gbln_DyeChanged. Save
''' writes the whole array to Dye.dat only when that flag is set, and disposal saves pending changes
''' before bringing the main menu back.
''' </summary>
Public Class formDyeList
    ''' <summary>
    ''' Runs once a close has gone through. Pending changes are saved through the Save handler, so
    ''' an unsaved delete is not lost when the form is closed.
    ''' </summary>
    Private Sub formDyeList_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed

        If gbln_DyeChanged = True Then
            buttonSave_Click(sender, e)
        End If

        formMainMenu.Show()
        formMainMenu.BringToFront()
    End Sub
    ''' <summary>
    ''' Answering No cancels the close, so the save on disposal and the return to the main menu do
    ''' not happen.
    ''' </summary>
    Private Sub formDyeList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure to exit " & Me.Text & " application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            e.Cancel = False

        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub formDyeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LOG(Now(), System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim DyeNum As Integer = 0
        Dim colNumber As Integer
        With gridDyeList
            ' Cells change only through code, so all dye edits go through the editor form.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .Width = 650
            .Columns.Add("abc0", "")
            .Columns.Add("abc1", "Name")
            .Columns.Add("abc2", "1/M-cm")
            .Columns.Add("abc3", "nm")
            .Columns.Add("abc4", "260 nm %")
            .Columns.Add("abc5", "280 nm %")
            .Columns(0).Width = 40
            .Columns(1).Width = 150
            .Columns(2).Width = 150
            .Columns(3).Width = 100
            .Columns(4).Width = 100
            .Columns(5).Width = 100

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Programmatic sorting stops header clicks from reordering rows, which would break the
            ' match between row index and g_strDye index.
            For colNumber = 0 To .Columns.Count - 1
                .Columns(colNumber).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
        End With
        ' Rows are filled in array order from index 0 until the first entry with an empty name.
        ' For example, with three named dyes and an empty name at index 3, rows 0 to 2 are
        ' numbered 1 to 3 and DyeNum becomes -1 to end the loop.
        Do While DyeNum <> -1
            If g_strDye(DyeNum).name <> "" Then
                gridDyeList.Rows.Add()
                gridDyeList.Rows(DyeNum).Cells(0).Value = DyeNum + 1
                ' The asterisk prefix is what Edit and Delete check to refuse a row.
                gridDyeList.Rows(DyeNum).Cells(1).Value = g_strDye(DyeNum).asterisk & g_strDye(DyeNum).name
                ' E2 shows the coefficient in scientific notation, so 65000 becomes "6.50E+004".
                gridDyeList.Rows(DyeNum).Cells(2).Value = String.Format("{0:E2}", g_strDye(DyeNum).extinction)
                gridDyeList.Rows(DyeNum).Cells(3).Value = g_strDye(DyeNum).wave
                gridDyeList.Rows(DyeNum).Cells(4).Value = String.Format("{0:n2}", g_strDye(DyeNum).correction260)
                gridDyeList.Rows(DyeNum).Cells(5).Value = String.Format("{0:N2}", g_strDye(DyeNum).correction280)
                DyeNum += 1
            Else
                DyeNum = -1
            End If
        Loop

        If gridDyeList.Rows.Count >= 9 Then

            gridDyeList.Columns(2).Width = 140
        Else
            gridDyeList.Columns(2).Width = 157
        End If
    End Sub

    Private Sub buttonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonAdd.Click
        formDyeEditor.buttonUpdate.Text = "Add"

        ' The new dye's number is one past the last listed dye, the position of the first empty
        ' slot.
        formDyeEditor.textboxNumber.Text = gridDyeList.Rows.Count + 1
        ' Disabling this form keeps the selection and the array unchanged while the editor is
        ' shown.
        Me.Enabled = False
        formDyeEditor.Show()
    End Sub

    Private Sub buttonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonEdit.Click
        If gridDyeList.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' The row index is also the g_strDye index used to fill the editor.
        Dim gridRow = gridDyeList.CurrentRow.Index
        Dim strDyeName As String = gridDyeList.Rows(gridRow).Cells(1).Value

        ' Names shown with a leading "*" cannot be edited.
        If strDyeName.Chars(0) = "*" Then
            Exit Sub
        Else
            With formDyeEditor
                .buttonUpdate.Text = "Update"
                .textboxNumber.Text = gridRow + 1
                .textboxDyeName.Text = g_strDye(gridRow).name
                .textboxDyeExtinctionCoefficient.Text = g_strDye(gridRow).extinction
                .textboxDyeWaveLength.Text = g_strDye(gridRow).wave
                .textboxDye260.Text = g_strDye(gridRow).correction260
                .textboxDye280.Text = g_strDye(gridRow).correction280
            End With
            Me.Enabled = False
            formDyeEditor.Show()
        End If
    End Sub

    Private Sub buttonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDelete.Click
        If gridDyeList.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim gridRow = gridDyeList.CurrentRow.Index
        Dim strDyeName As String = gridDyeList.Rows(gridRow).Cells(1).Value
        Dim strMsg As String

        If strDyeName.Chars(0) = "*" Then
            Exit Sub
        End If

        strMsg = "Are you sure to remove the selected Dye?"

        If MessageBox.Show(strMsg, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        gridDyeList.Rows.Remove(gridDyeList.Rows(gridRow))

        ' The dyes after the removed one move up a slot with their stored values, so a grid row
        ' still equals its g_strDye index and the freed last slot has the empty name that ends the
        ' load loop.
        Array.Copy(g_strDye, gridRow + 1, g_strDye, gridRow, g_strDye.Length - gridRow - 1)
        g_strDye(g_strDye.Length - 1) = Nothing
        ' Setting this flag lets Save, or disposal of the form, write the changed array.
        gbln_DyeChanged = True
    End Sub

    Private Sub buttonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSave.Click
        ' Nothing is written unless a change has been flagged.
        If gbln_DyeChanged = False Then
            Exit Sub
        End If
        Dim FileNumber As Integer = FreeFile()
        Dim path As String = gstr_archiveFolder_Source & "\" & "Dye.dat"
        FileOpen(FileNumber, path, OpenMode.Binary, OpenAccess.Write, OpenShare.LockRead)
        Try
            ' FilePut writes the entire array, empty slots included, in binary form.
            FilePut(FileNumber, g_strDye)
        Finally
            ' FileClose with no argument closes every file opened with FileOpen, not only this
            ' one.
            FileClose()
        End Try
    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        ' Close raises FormClosing, so the exit confirmation still applies.
        Me.Close()
    End Sub
End Class
