''' <summary>The live unit-price calculation, typed into a shown Form1.</summary>
Public Class ComputeTests

    ''' <summary>
    ''' Every test starts from FreshStart and types into this one shown Form1.
    ''' </summary>
    Private ReadOnly fom As Form1

    Public Sub New()
        FreshStart()
        fom = ShowForm1()
    End Sub

    Private Sub Type(name As String, text As String)
        Box(fom, name).Text = text
    End Sub

    Private Function Figure(name As String) As Decimal
        Return Decimal.Parse(Box(fom, name).Text)
    End Function

    ''' <summary>Two process rows, one setup row, the material row and the bottom row.</summary>
    Private Sub TypeSheet()
        ' Times go in the 70s and rates in the 90s of the same row; the amount appears in the
        ' 110s, e.g. TextBox70 × TextBox90 shows in TextBox110.
        Type("TextBox70", "2") : Type("TextBox90", "3000")
        Type("TextBox71", "1.5") : Type("TextBox91", "2000")
        Type("TextBox130", "3") : Type("TextBox150", "1500")
        Type("TextBox21", "200") : Type("TextBox22", "100") : Type("TextBox23", "1000") : Type("TextBox25", "300")
        Type("TextBox193", "50") : Type("TextBox194", "60") : Type("TextBox195", "70")
    End Sub

    <Fact>
    Public Sub TheSheetWorksOutEachAmountAndTheTotals()
        TypeSheet()
        ' The quantity is typed last, and the figures are read right away without a button, so
        ' they update as each box changes.
        fom.TextBox5.Text = "8"

        Assert.Equal(6000D, Figure("TextBox110"))
        Assert.Equal(3000D, Figure("TextBox111"))
        ' A process row left empty works out to 0.
        Assert.Equal(0D, Figure("TextBox112"))
        ' The setup row works the same way: 3 h at 1500 gives 4500 in TextBox170.
        Assert.Equal(4500D, Figure("TextBox170"))
        ' total row: 3.5 h, 9000 / 3.5 = 2571.4 -> 2571, 9000; 3 h, 1500, 4500
        Assert.Equal({3.5D, 2571D, 9000D, 3D, 1500D, 4500D},
                     {Figure("TextBox81"), Figure("TextBox101"), Figure("TextBox121"), Figure("TextBox141"), Figure("TextBox161"), Figure("TextBox181")})
        ' 材料費 1000 + 200 + 100; 加工費 9000 + 4500 / 8 = 562.5 -> 563
        Assert.Equal(1300D, Figure("TextBox190"))
        ' TextBox25 feeds the heat-treatment figure straight through.
        Assert.Equal(300D, Figure("TextBox191"))
        Assert.Equal(9563D, Figure("TextBox192"))
        ' The grand total adds material, heat, processing and the three bottom-row boxes: 1300 +
        ' 300 + 9563 + 180 = 11343.
        Assert.Equal(1300D + 300D + 9563D + 50D + 60D + 70D, Figure("TextBox196"))
    End Sub

    <Fact>
    Public Sub ASheetOpenedAfterAnotherWorksOutItsOwnFigures()
        ' Results must land in the form now showing, not in the one opened first.
        fom.Close()
        Dim second As Form1 = ShowForm1()
        Box(second, "TextBox70").Text = "2"
        Box(second, "TextBox90").Text = "3000"
        Assert.Equal("6000", Box(second, "TextBox110").Text)
    End Sub

    <Fact>
    Public Sub WithoutAQuantityTheSetupIsAddedWholeAndAClearedSheetShowsZeros()
        TypeSheet()
        ' With no quantity, the whole setup amount is added: 9000 + 4500 = 13500.
        Assert.Equal(9000D + 4500D, Figure("TextBox192"))

        For Each name As String In {"TextBox70", "TextBox90", "TextBox71", "TextBox91", "TextBox130", "TextBox150",
                                    "TextBox21", "TextBox22", "TextBox23", "TextBox25", "TextBox193", "TextBox194", "TextBox195"}
            ' An emptied box counts as 0, so every figure falls back to 0.
            Type(name, "")
        Next

        For Each name As String In {"TextBox110", "TextBox111", "TextBox170", "TextBox81", "TextBox101", "TextBox121",
                                    "TextBox141", "TextBox161", "TextBox181", "TextBox190", "TextBox192", "TextBox196"}
            Assert.Equal(0D, Figure(name))
        Next
    End Sub

    <Fact>
    Public Sub TextThatIsNotANumberCountsAsZeroOrIsRefusedWhereDigitsAreChecked()
        ' MessageCloser closes each modal box from a timer and counts it, so a message box cannot
        ' block the test.
        Using closer As New MessageCloser
            Type("TextBox90", "3000")
            Type("TextBox70", "abc")
            ' In a grid box, text that is not a number stays as typed, counts as 0, and raises no
            ' message.
            Assert.Equal("abc", Box(fom, "TextBox70").Text)
            Assert.Equal(0D, Figure("TextBox110"))
            Assert.Equal(0, closer.Count)

            ' TextBox20 checks its digits: the text is cleared and one message box is shown.
            Type("TextBox20", "1a")
            Assert.Equal("", Box(fom, "TextBox20").Text)
            Assert.Equal(1, closer.Count)
        End Using
    End Sub

End Class
