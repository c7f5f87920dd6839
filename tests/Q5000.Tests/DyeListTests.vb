Imports System.IO

''' <summary>
''' formDyeList and formDyeEditor from the main menu's Dye Editor button. Each test starts from the
''' list *Cy3 (built in) and TestDye, as read from Dye.dat.
''' </summary>
Public Class DyeListTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this runs before every one. Start resets the
    ''' shared menu and its globals. The dye table is then rebuilt as two entries, with the asterisk
    ''' marking Cy3 as the built-in one, and the list is opened.
    ''' </summary>
    Public Sub New()
        Dim menu As formMainMenu = Instrument.Start()
        ' Array.Clear returns every slot to its default, so slots from index 2 up have no name,
        ' and the first test relies on that for slot 3.
        Array.Clear(g_strDye, 0, g_strDye.Length)
        g_strDye(0).asterisk = "*"
        g_strDye(0).name = "Cy3"
        g_strDye(0).wave = 550
        g_strDye(0).extinction = 150000
        g_strDye(1).name = "TestDye"
        g_strDye(1).wave = 495
        g_strDye(1).extinction = 73000
        ' This is cleared here so that the first test's last check can only pass if its own edits
        ' set the flag.
        gbln_DyeChanged = False
        menu.TabControl1.SelectedIndex = 1
        menu.buttonDyeEditor.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gbln_DyeChanged = False
        ' Disposing the default instance makes the next test's click build a new list instead of
        ' reusing this one.
        Q5000.My.MyProject.Forms.formDyeList.Dispose()
    End Sub

    Private Shared Function List() As formDyeList
        Return Q5000.My.MyProject.Forms.formDyeList
    End Function

    'Types a dye into the editor that Add New or Edit opened and clicks its Add or Update button.
    Private Shared Sub Enter(ByVal name As String, ByVal extinction As String, ByVal wave As String)
        Dim editor As formDyeEditor = Q5000.My.MyProject.Forms.formDyeEditor
        editor.textboxDyeName.Text = name
        editor.textboxDyeExtinctionCoefficient.Text = extinction
        editor.textboxDyeWaveLength.Text = wave
        ' The 260 and 280 factors never vary, and the first test reads them back as grid column 4
        ' and as correction280.
        editor.textboxDye260.Text = "0.12"
        editor.textboxDye280.Text = "0.34"
        editor.buttonUpdate.PerformClick()
    End Sub

    <Fact>
    Public Sub AddEditAndDeleteKeepTheStoredValues()
        List.buttonAdd.PerformClick()
        Enter("MyDye", "123456", "600")
        List.buttonAdd.PerformClick()
        Enter("Second", "234567", "650")
        ' The rows are now Cy3, TestDye, MyDye and Second, so row 3 is Second, and its coefficient
        ' 234567 shows to three figures as 2.35E+005.
        Assert.Equal("2.35E+005", List.gridDyeList.Rows(3).Cells(2).Value)
        Assert.Equal("0.12", List.gridDyeList.Rows(3).Cells(4).Value)

        ' Edit works on the row of the current cell, here MyDye in slot 2, and fills the editor
        ' with the coefficient as it was entered.
        List.gridDyeList.CurrentCell = List.gridDyeList.Rows(2).Cells(1)
        List.buttonEdit.PerformClick()
        Assert.Equal("123456", Q5000.My.MyProject.Forms.formDyeEditor.textboxDyeExtinctionCoefficient.Text)
        Enter("MyDye", "123456", "610")
        Assert.Equal(610, g_strDye(2).wave)

        ' The answer is queued before the click because Delete's confirmation is modal, so the
        ' timer has to answer Yes from that box's own message loop.
        Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.Yes)
        List.buttonDelete.PerformClick()

        ' Deleting slot 2 moves Second down from slot 3 with every field, leaves slots 0 and 1
        ' alone and empties slot 3, whose missing name & "" turns into an empty string.
        Assert.Equal(3, List.gridDyeList.Rows.Count)
        Assert.Equal("Second", g_strDye(2).name)
        Assert.Equal(234567L, g_strDye(2).extinction)
        Assert.Equal(0.34F, g_strDye(2).correction280)
        Assert.Equal(73000L, g_strDye(1).extinction)
        Assert.Equal("*", g_strDye(0).asterisk)
        Assert.Equal("", g_strDye(3).name & "")
        Assert.True(gbln_DyeChanged)
    End Sub

    <Fact>
    Public Sub DuplicateNamesAreRefusedAndBuiltInDyesStayLocked()
        'A name in use, and a coefficient too large for a whole number, are refused with a message.
        For Each entry As String() In {New String() {" testdye ", "1000"}, New String() {"BigDye", "99999999999"}}
            ' A padded, lower-case spelling of TestDye is still refused, so the name check ignores
            ' surrounding spaces and case.
            List.buttonAdd.PerformClick()
            Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.OK)
            Enter(entry(0), entry(1), "500")
            Assert.Equal(2, List.gridDyeList.Rows.Count)
            Assert.True(Q5000.My.MyProject.Forms.formDyeEditor.Visible)
            Q5000.My.MyProject.Forms.formDyeEditor.buttonCancel.PerformClick()
            Assert.True(List.Enabled)
        Next

        ' Row 0 is the starred Cy3. No answer is queued, so neither Edit nor Delete may open a
        ' modal window, and both the row and its name survive.
        List.gridDyeList.CurrentCell = List.gridDyeList.Rows(0).Cells(1)
        List.buttonEdit.PerformClick()
        Assert.True(List.Enabled)
        List.buttonDelete.PerformClick()
        Assert.Equal(2, List.gridDyeList.Rows.Count)
        Assert.Equal("Cy3", g_strDye(0).name)
    End Sub

    <Fact>
    Public Sub ExitSavesTheChangedListWhichComesBackAtTheNextStartAndReachesTheDyeForms()
        List.buttonAdd.PerformClick()
        Enter("Saved", "98765", "700")
        Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.Yes)
        List.buttonExit.PerformClick()
        ' Start sets g_strDye back to the copy taken at the first start, so the saved entry can
        ' only come back from Dye.dat.
        Dim menu As formMainMenu = Instrument.Start()
        Assert.True(menu.Visible)

        'Exit saved the changed list to Dye.dat, and the next start reads it in the menu's Load.
        Array.Clear(g_strDye, 0, g_strDye.Length)
        Using nextStart As New formMainMenu
            nextStart.Show()
        End Using
        Assert.Equal("Saved", g_strDye(2).name)
        Assert.Equal(98765L, g_strDye(2).extinction)
        Assert.Equal("*", g_strDye(0).asterisk)

        ' g_strDye now holds Saved, and both dye forms list it in their combo boxes. Each form is
        ' disposed so that later tests get new instances.
        menu.TabControl1.SelectedIndex = 0
        menu.buttonMicroArray.PerformClick()
        Assert.Contains("Saved", Q5000.My.MyProject.Forms.formMicroArray.comboboxDye1.Items.Cast(Of String)())
        Q5000.My.MyProject.Forms.formMicroArray.Dispose()
        menu.buttonLabeledProteins.PerformClick()
        Assert.Contains("Saved", Q5000.My.MyProject.Forms.formLabeledProteins.comboboxDye2.Items.Cast(Of String)())
        Q5000.My.MyProject.Forms.formLabeledProteins.Dispose()
    End Sub
End Class
