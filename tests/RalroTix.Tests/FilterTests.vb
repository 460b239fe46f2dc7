Imports System.Drawing
Imports RalroTix

Public Class FilterTests

    ''' <summary>
    ''' After an undo, all three welds of ThreeWelds come back in file order, weld 2 (error code 7)
    ''' is shaded orange-red and counted bad against two good, and the pickers again span the first
    ''' and last weld dates, 1 and 5 March.
    ''' </summary>
    Private Shared Sub AssertRefreshedWithAllRows(main As Form1)
        Assert.Equal({"1", "2", "3"}, Column(main, 0))
        Assert.Equal(Color.OrangeRed, main.DataGridView1.Rows(1).DefaultCellStyle.BackColor)
        Assert.Equal({"2", "1"}, {main.GoodWeldCountTxt.Text, main.BadWeldCountTxt.Text})
        Assert.Equal({New Date(2024, 3, 1), New Date(2024, 3, 5)}, {main.DateTimePicker1.Value.Date, main.DateTimePicker2.Value.Date})
    End Sub

    <Fact>
    Sub TextFilterKeepsMatchingRowsAndUndoBringsAllBack()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   Open(main, ThreeWelds())
                   ' In Data.Labels, index 23 is Fitting Type, the field where only weld 2 holds
                   ' Elbow.
                   main.ComboBox1.SelectedIndex = 23
                   main.TextBox1.Text = "Elbow"
                   ' The matching row's header was clicked before filtering.
                   main.DataGridView1.Rows(1).Selected = True
                   main.Filter.PerformClick()
                   Assert.Equal({"2"}, Column(main, 0))
                   ' The counts follow the rows left after filtering: only weld 2 remains, and its
                   ' error code 7 makes it bad.
                   Assert.Equal({"0", "1"}, {main.GoodWeldCountTxt.Text, main.BadWeldCountTxt.Text})
                   main.UndoTxtFilter.PerformClick()
                   AssertRefreshedWithAllRows(main)
               End Sub)
    End Sub

    <Fact>
    Sub TextFilterWithoutColumnKeepsEveryRow()
        ' With no column chosen in ComboBox1, the filter shows no message and leaves every row in
        ' place.
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   Open(main, ThreeWelds())
                   main.TextBox1.Text = "Elbow"
                   Using dialogs As New Dialogs()
                       main.Filter.PerformClick()
                       Assert.Empty(dialogs.Messages)
                   End Using
                   Assert.Equal({"1", "2", "3"}, Column(main, 0))
               End Sub)
    End Sub

    <Fact>
    Sub DateFilterKeepsRowsBetweenThePickersAndUndoBringsAllBack()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   Open(main, ThreeWelds())
                   ' The welds fall on 1, 2 and 5 March, so starting the range on 2 March drops
                   ' weld 1 while the end picker still holds 5 March from the load.
                   main.DateTimePicker1.Value = New Date(2024, 3, 2)
                   main.DateFilter.PerformClick()
                   Assert.Equal({"2", "3"}, Column(main, 0))
                   ' Ending the range on 4 March leaves only weld 2.
                   main.DateTimePicker2.Value = New Date(2024, 3, 4)
                   main.DataGridView1.Rows(0).Selected = True
                   main.DateFilter.PerformClick()
                   Assert.Equal({"2"}, Column(main, 0))
                   main.UndoDateFilter.PerformClick()
                   AssertRefreshedWithAllRows(main)
               End Sub)
    End Sub
End Class
