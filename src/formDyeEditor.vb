''' <summary>
''' Adds a new dye entry or edits the selected one, keeping the global g_strDye array and the rows
''' of formDyeList.gridDyeList aligned by position. On Update, the typed name is first checked
''' against the other entries, then the validation chain runs, and only then are the array element
''' and grid row written and the form closed. The button caption decides whether a row is appended
''' or the current row is overwritten. The list form is re-enabled when this form is disposed,
''' whether it closed through Update, Cancel or otherwise.
''' </summary>
Public Class formDyeEditor

    Private Sub buttonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonUpdate.Click
        Dim strSentence As String
        Dim i As Integer
        Dim intRowIndex As Integer

        intRowIndex = 0
        ' Grid row i and g_strDye(i) are treated as the same entry. Names match ignoring case and
        ' surrounding spaces, and the entry whose 1-based number equals textboxNumber is skipped.
        ' For example, when editing entry 3, index 2 is not compared.
        For i = 0 To formDyeList.gridDyeList.Rows.Count - 1
            If Trim(UCase(textboxDyeName.Text)) = Trim(UCase(g_strDye(i).name)) And (i + 1) <> CDbl(textboxNumber.Text) Then
                strSentence = "'" + textboxDyeName.Text + "' is an existing Dye Name."
                strSentence = strSentence + " Please use a different one."
                MessageBox.Show(strSentence, _
                        gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

        Next

        ' Field checks run only after the duplicate-name check has passed.
        If IsValidData() Then

            ' add a row if this is the add method
            If buttonUpdate.Text = "Add" Then
                ' The new row's index is taken as the last row, so g_strDye must already hold an
                ' element at that index.
                formDyeList.gridDyeList.Rows.Add()
                intRowIndex = formDyeList.gridDyeList.Rows.Count - 1
            Else
                ' Edit mode relies on the grid's current row still being the entry opened for
                ' editing.
                intRowIndex = formDyeList.gridDyeList.CurrentRow.Index
            End If

            'update g_strDye
            g_strDye(intRowIndex).name = textboxDyeName.Text
            ' These conversions cannot fail on format, because IsValidData has already accepted
            ' each text box. The extinction value is checked as Int32 and stored as Long.
            g_strDye(intRowIndex).extinction = CLng(textboxDyeExtinctionCoefficient.Text)
            g_strDye(intRowIndex).wave = CInt(textboxDyeWaveLength.Text)
            g_strDye(intRowIndex).correction260 = CSng(textboxDye260.Text)
            g_strDye(intRowIndex).correction280 = CSng(textboxDye280.Text)

            'update row in dgv
            formDyeList.gridDyeList.Rows(intRowIndex).Cells(0).Value = textboxNumber.Text
            ' Any asterisk prefix held by the stored entry is kept in front of the displayed name.
            formDyeList.gridDyeList.Rows(intRowIndex).Cells(1).Value = g_strDye(intRowIndex).asterisk + textboxDyeName.Text
            ' The stored numbers are formatted, as the list shows them on loading; text would pass
            ' through a number format unchanged.
            formDyeList.gridDyeList.Rows(intRowIndex).Cells(2).Value = String.Format("{0:E2}", g_strDye(intRowIndex).extinction)
            formDyeList.gridDyeList.Rows(intRowIndex).Cells(3).Value = textboxDyeWaveLength.Text
            formDyeList.gridDyeList.Rows(intRowIndex).Cells(4).Value = String.Format("{0:n2}", g_strDye(intRowIndex).correction260)
            formDyeList.gridDyeList.Rows(intRowIndex).Cells(5).Value = String.Format("{0:n2}", g_strDye(intRowIndex).correction280)

            gbln_DyeChanged = True
            formDyeList.Enabled = True
            Close()

        End If
    End Sub

    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        Close()
    End Sub

    Private Sub formDyeEditor_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        formDyeList.Enabled = True
        formDyeList.BringToFront()
    End Sub

    Private Sub formDyeEditor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' set to tile
        Me.Top = -1
    End Sub

#Region "Validate"

    Private Function IsValidData() As Boolean
        ' AndAlso stops at the first failing check, so only one message appears and focus lands on
        ' that box. Each IsPresent check comes before its format check, so empty text never
        ' reaches a conversion.
        Return _
            IsPresent(textboxDyeName, "Name") AndAlso _
            IsPresent(textboxDyeExtinctionCoefficient, "1/M-cm") AndAlso _
            IsInt32(textboxDyeExtinctionCoefficient, "1/M-cm") AndAlso _
            IsPresent(textboxDyeWaveLength, "nm") AndAlso _
            IsInt32(textboxDyeWaveLength, "nm") AndAlso _
            IsPresent(textboxDye260, "260 nm %") AndAlso _
            IsDecimal(textboxDye260, "260 nm %") AndAlso _
            IsPresent(textboxDye280, "280 nm %") AndAlso _
            IsDecimal(textboxDye280, "280 nm %")
    End Function

    ''' <summary>
    ''' Only an exactly empty string fails here; text made only of spaces passes through to the
    ''' format checks.
    ''' </summary>
    Private Function IsPresent(ByVal textBox As TextBox, _
            ByVal name As String) As Boolean
        ' determine whether the text box contains data
        If textBox.Text = "" Then
            Dim message As String = name + " is a required field."
            MessageBox.Show(message, _
                gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            textBox.Select()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The converted value is discarded; only whether the conversion throws matters. Conversion
    ''' follows the current culture's number format.
    ''' </summary>
    Private Function IsDecimal(ByVal textBox As TextBox, _
            ByVal name As String) As Boolean
        ' We don't have to check for null because this
        ' is done by the IsPresent validation method

        ' Try to convert entry to Decimal
        Try
            Convert.ToDecimal(textBox.Text)
            Return True
        Catch ex As Exception ' If conversion fails, display message box
            Dim message As String = name + " must be a decimal value."
            MessageBox.Show(message, _
                gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            textBox.Select()
            textBox.SelectAll()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Text such as "3.5" throws a FormatException, and values beyond Int32 range throw an
    ''' OverflowException. Both are caught and return False with the whole entry selected.
    ''' </summary>
    Private Function IsInt32(ByVal textBox As TextBox, _
        ByVal name As String) As Boolean
        ' We don't have to check for null because this
        ' is done by the IsPresent validation method

        ' Try to convert entry to Int32
        Try
            Convert.ToInt32(textBox.Text)
            Return True
        Catch ex As Exception    ' If conversion fails, display message box
            Dim message As String = name + " must be an integer value."
            MessageBox.Show(message, _
                gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            textBox.Select()
            textBox.SelectAll()
            Return False
        End Try
    End Function

#End Region


End Class
