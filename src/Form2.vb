''' <summary>
''' A customer file picker, where names are added beforehand through cstmrf2 into a Shared list and
''' Load offers the first five in ComboBox1. Choosing a customer sets the folder under
''' StartupPath\data, and each change to TextBox1 lists the files in that folder and its subfolders
''' whose names start with the typed text, along with their last write time. Double-clicking an
''' entry opens Form1 on that file, runs fileworks.iniread on it and closes this form.
''' </summary>
Public Class Form2
    Private Const DATA_FDR As String = "data"
    Private customer As String
    Private fulnme As String
    Private Shared _cstmrf2 As New ArrayList()
    ''' <summary>
    ''' Setting TextBox1 before showing fires TextChanged, so the matching files are listed when the
    ''' form appears.
    ''' </summary>
    Public Overloads Sub Show(ByVal value As String)
        TextBox1.Text = value
        Me.Show()
    End Sub
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' At least five names must be added through cstmrf2 first, or Item throws
        ' ArgumentOutOfRangeException; because the list is Shared, names added earlier by other
        ' instances stay in it.
        ComboBox1.Items.Add(_cstmrf2.Item(0))
        ComboBox1.Items.Add(_cstmrf2.Item(1))
        ComboBox1.Items.Add(_cstmrf2.Item(2))
        ComboBox1.Items.Add(_cstmrf2.Item(3))
        ComboBox1.Items.Add(_cstmrf2.Item(4))
        ComboBox1.Text = _cstmrf2.Item(0)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        'Listviewのすべての項目を消して再表示する
        ListView1.Items.Clear()

        If TextBox1.Text = "" Then

        Else
            ' For customer "Tanaka" and text "est", this searches StartupPath\data\Tanaka and
            ' every subfolder for names matching "est*".
            Dim dir As New System.IO.DirectoryInfo(Application.StartupPath & "\" & DATA_FDR & "\" & customer)
            Dim fils As System.IO.FileInfo()
            Dim fil As System.IO.FileInfo
            Dim fname As String
            Dim j As Integer


            '指定したパスに基づきファイル一覧を取得し**と一致するファイルを格納する
            'とりあえず全サブディレクトリに対して検索する
            fils = dir.GetFiles(TextBox1.Text & "*", System.IO.SearchOption.AllDirectories)

            '取得できたファイル一覧を表示する
            For j = 0 To fils.Length - 1
                fil = fils(j)
                fname = fil.ToString
                fname = System.IO.Path.GetFileNameWithoutExtension(fname)

                ' The row shows the name without its extension, and Tag keeps the full path that
                ' the double-click handler reads back.
                Dim lvi As New ListViewItem(fname, 0)
                lvi.Tag = fil.FullName

                '開いているファイル名を保存する
                fulnme = fil.FullName
                '保存したファイルの更新日時を取り出す
                Dim dt As Date = System.IO.File.GetLastWriteTime(fulnme)
                lvi.SubItems.Add(dt)

                ListView1.Items.Add(lvi)
            Next j
        End If

    End Sub

    Public Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick

        If ListView1.SelectedItems Is Nothing OrElse ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim fom As New Form1()

        ' When several rows are selected, only the first one is opened.
        fulnme = CStr(ListView1.SelectedItems(0).Tag)

        fom.Show(fulnme)

        Dim files As New fileworks()
        files.opnfle = fulnme

        ' iniread runs after opnfle is set, so it works on the chosen file.
        files.iniread()

        Me.Close()
    End Sub
    Public Sub cstmrf2(item As String)
        _cstmrf2.Add(item)
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Relists the files for the new customer using the current text, then puts the cursor back
        ' in TextBox1 for typing.
        customer = ComboBox1.SelectedItem ' 顧客名32文字以内！！
        TextBox1_TextChanged(sender, e)
        TextBox1.Focus()

    End Sub

End Class
