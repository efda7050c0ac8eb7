''' <summary>fileworks through Form1 and Form2: 保存, 検索 then open, 開く, and 保存 after 印刷.</summary>
Public Class FileworksTests

    Private ReadOnly data As String = Path.Combine(Application.StartupPath, "data")
    ''' <summary>
    ''' The tick count makes each run's file name unique, so earlier runs cannot collide with it.
    ''' </summary>
    Private ReadOnly number As String = "Z" & Now.Ticks

    Public Sub New()
        FreshStart()
    End Sub

    ''' <summary>A sheet with header, grid and check boxes filled.</summary>
    Private Function FilledSheet(customer As String) As Form1
        Dim fom As Form1 = ShowForm1()
        fom.TextBox1.Text = customer
        fom.TextBox2.Text = number
        fom.TextBox3.Text = "B"
        fom.TextBox13.Text = "備考の行"
        Box(fom, "TextBox25").Text = "500"
        Box(fom, "TextBox41").Text = "仕上げ"
        Box(fom, "TextBox70").Text = "2"
        Box(fom, "TextBox90").Text = "3000"
        Box(fom, "TextBox217").Text = "見積計算書(改)"
        Box(fom, "TextBox237").Text = "○"
        Box(fom, "TextBox357").Text = "外注先"
        Return fom
    End Function

    <Fact>
    Public Sub SaveWritesTheValuesInSlotOrderUnderTheCustomer()
        Dim fom As Form1 = FilledSheet("drasaro")
        fom.Button2.PerformClick()

        Dim lines As String() = File.ReadAllLines(Path.Combine(data, "drasaro", number & ".ini"))
        ' One line per box, in SlotBoxes order: header 1 to 13, then 20 to 25, the eight grid
        ' columns, 190 to 196, and eight 18-box columns.
        Assert.Equal(266, lines.Length)
        Assert.Equal(SheetValues(fom), lines)
        ' Index 18 is TextBox25 (13 header boxes + 6), 67 is TextBox110 (19 + 4 × 12), and 157 is
        ' TextBox237 (122 + 18 + 17).
        Assert.Equal("500", lines(18))
        Assert.Equal("6000", lines(67))
        Assert.Equal("○", lines(157))
    End Sub

    <Fact>
    Public Sub ACustomerNotInTheListGoesToOthers()
        Dim fom As Form1 = FilledSheet("unknown works")
        fom.Button2.PerformClick()

        ' A customer missing from the list is saved under the その他 folder.
        Assert.True(File.Exists(Path.Combine(data, "その他", number & ".ini")))
    End Sub

    <Fact>
    Public Sub SearchFindsTheSheetAndOpensIt()
        Dim fom As Form1 = FilledSheet("torvidex")
        fom.Button2.PerformClick()
        Dim saved As String() = SheetValues(fom)

        Dim search As New Form2
        ' Form2 receives the same customer list, empty name included, so its combo box ends up
        ' with 5 items.
        For Each name As String In {"drasaro", "torvidex", "garnozo", "", "その他"}
            search.cstmrf2(name)
        Next
        search.Show()
        WaitFor(Function() search.ComboBox1.Items.Count = 5)
        search.ComboBox1.SelectedItem = "torvidex"
        ' Dropping the last two characters still finds the sheet, so the search matches the start
        ' of the number.
        search.TextBox1.Text = number.Substring(0, number.Length - 2)

        Assert.Equal(1, search.ListView1.Items.Count)
        search.ComboBox1.SelectedItem = "garnozo"
        ' The list follows the chosen customer folder.
        Assert.Equal(0, search.ListView1.Items.Count)
        search.ComboBox1.SelectedItem = "torvidex"
        Dim found As ListViewItem = search.ListView1.Items(0)
        Assert.Equal(number, found.Text)
        ' The second column shows the file's last write time as CStr formats it.
        Assert.Equal(CStr(File.GetLastWriteTime(Path.Combine(data, "torvidex", number & ".ini"))), found.SubItems(1).Text)

        found.Selected = True
        ' The handler is called directly in place of a real double-click on the selected row.
        search.ListView1_DoubleClick(search.ListView1, EventArgs.Empty)

        Dim opened As Form1 = OpenedForm1(fom)
        Assert.Equal(saved, SheetValues(opened))
        ' Opening a sheet leaves the storage folder empty again.
        Assert.Empty(Directory.GetFiles(Path.Combine(Application.StartupPath, "storage")))
    End Sub

    <Fact>
    Public Sub OpenBringsEachValueBackInItsBox()
        Dim fom As Form1 = FilledSheet("garnozo")
        fom.Button2.PerformClick()

        Dim reader As New fileworks
        reader.opnfle = Path.Combine(data, "garnozo", number & ".ini")
        ' iniread copies the file into storage and shows a new Form1, which the test waits for.
        reader.iniread()

        Dim opened As Form1 = OpenedForm1(fom)
        Assert.Equal(SheetValues(fom), SheetValues(opened))
        Assert.Equal("備考の行", opened.TextBox13.Text)
        Assert.Equal("500", Box(opened, "TextBox25").Text)
        Assert.Equal("仕上げ", Box(opened, "TextBox41").Text)
        ' 6500 is recomputed on open: 6000 for the process row plus 500 heat, with no quantity.
        Assert.Equal("6500", Box(opened, "TextBox196").Text)
        Assert.Equal("見積計算書(改)", Box(opened, "TextBox217").Text)
        Assert.Equal("外注先", Box(opened, "TextBox357").Text)
    End Sub

    <Fact>
    Public Sub OpenWithNoFileChosenThrowsAndOpensNothing()
        ShowForm1()
        Dim forms As Integer = Application.OpenForms.Count

        Dim reader As New fileworks
        reader.opnfle = ""
        ' An empty path throws before any form is shown, so the open-form count stays the same.
        Assert.ThrowsAny(Of Exception)(Sub() reader.iniread())
        Assert.Equal(forms, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub SaveAfterPrintSavesTheHeader()
        Dim fom As Form1 = FilledSheet("drasaro")
        Try
            ' Printing can throw Win32Exception where no viewer exists; the save after it must
            ' still work.
            fom.Button1.PerformClick()
        Catch ex As ComponentModel.Win32Exception
            ' Mono here cannot hand the picture to a viewer.
        End Try
        fom.Button2.PerformClick()

        Dim lines As String() = File.ReadAllLines(Path.Combine(data, "drasaro", number & ".ini"))
        ' The header boxes must still hold their values after printing.
        Assert.Equal({"drasaro", number, "B"}, lines.Take(3).ToArray())
        Assert.Equal("備考の行", lines(12))
    End Sub

End Class
