Imports System.Reflection

''' <summary>The start: the sheet as Form1 lays it out, its check columns and the Enter key.</summary>
Public Class StartTests

    Public Sub New()
        FreshStart()
    End Sub

    <Fact>
    Public Sub TheStartLaysOutTheSheetAndShowsTheSavedAccount()
        ' The files are written before the form exists, so loading it can read them.
        File.WriteAllText(Path.Combine(Application.StartupPath, "acount.ini"), "estimate@example.com" & vbCrLf)
        File.WriteAllText(Path.Combine(Application.StartupPath, "pasword.ini"), "saved before" & vbCrLf)

        Dim fom As Form1 = ShowForm1()

        ' The sheet picture is built at 891 × 630.
        Assert.Equal(New Size(891, 630), fom.PictureBox1.Image.Size)
        ' Some boxes get fixed labels when the form loads, such as ▽, NLB, 材質 and the check mark
        ' レ.
        Assert.Equal("▽", Box(fom, "TextBox30").Text)
        Assert.Equal("NLB", Box(fom, "TextBox50").Text)
        Assert.Equal(" 材質", Box(fom, "TextBox200").Text)
        Assert.Equal("レ", Box(fom, "TextBox220").Text)
        Assert.Equal("estimate@example.com", fom.sendtxt.Text)
        Assert.Equal("saved before", fom.pastxt.Text)
        ' The account fields stay locked until Button7 is clicked.
        Assert.False(fom.sendtxt.Enabled)
        fom.Button7.PerformClick()
        Assert.True(fom.sendtxt.Enabled)
    End Sub

    <Fact>
    Public Sub EachLayoutIsBuiltAfresh()
        ' Two layouts are built in turn, at scale 1 and then 3, to check that the second replaces
        ' the first.
        Dim layout As New selshow With {.slpix = 1}
        layout.locsizret()
        layout.slpix = 3
        layout.locsizret()

        ' tlxs is private and Shared, so reflection reads it; 31 entries means the second build
        ' did not append to the first.
        Dim tlxs As ArrayList = CType(GetType(selshow).GetField("tlxs", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), ArrayList)
        Assert.Equal(31, tlxs.Count)
        ' The first x is 82 times the scale of 3, which is 246.
        Assert.Equal(82 * 3, tlxs(0))
    End Sub

    <Fact>
    Public Sub ADoubleClickSwapsTheCheckMarkOnly()
        Dim fom As Form1 = ShowForm1()
        Dim check As TextBox = Box(fom, "TextBox220")
        ' OnDoubleClick is protected, so reflection calls it to stand in for a real double-click.
        Dim dclick As MethodInfo = GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)

        dclick.Invoke(check, {EventArgs.Empty})
        Assert.Equal("○", check.Text)
        dclick.Invoke(check, {EventArgs.Empty})
        Assert.Equal("レ", check.Text)

        ' Text other than レ or ○ is left as it is.
        check.Text = "済"
        dclick.Invoke(check, {EventArgs.Empty})
        Assert.Equal("済", check.Text)
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextBox()
        Dim fom As Form1 = ShowForm1()
        Assert.Same(fom.TextBox1, fom.ActiveControl)

        Dim keypress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' ChrW(13) is Enter; the form handles it and moves the focus from TextBox1 to TextBox2.
        Dim e As New KeyPressEventArgs(ChrW(13))
        keypress.Invoke(fom, {e})

        Assert.Same(fom.TextBox2, fom.ActiveControl)
        Assert.True(e.Handled)
    End Sub

End Class
