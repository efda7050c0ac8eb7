Imports System.IO

''' <summary>
''' 見積計算書のファイル処理。シートの値を1行に1つずつ、UTF-8 の .ini ファイルに書き出し、読み戻す。
''' </summary>
Public Class fileworks
    Private Const DATA_FDR As String = "data"          '保存先フォルダ
    Private Const STRG_FDR As String = "storage"        '開くファイルの一時置き場
    Private Const SAVE_FDR As String = "svfolder"       '送信用フォルダ
    Private Const SAVE_FLE As String = "save.ini"       '送信用ファイル

    ''' <summary>
    ''' Shared, so a value set through txt13 on any instance is seen by every instance.
    ''' </summary>
    Private Shared _TXT_NUM13 As Integer

    'Form1 から受け取ったテキストの値と得意先名
    Private _txtvl As New ArrayList()
    ''' <summary>
    ''' svfle uses the last name here as the fallback folder, so the list must not be empty when it
    ''' runs.
    ''' </summary>
    Private _cstmr As New ArrayList()

    '開くファイルのパス
    Private _opnfle As String

    ''' <summary>
    ''' formibent only raises this event; what follows is up to whoever handles it.
    ''' </summary>
    Public Event dopop(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' storage フォルダがなければ作る
    ''' </summary>
    Public Sub formload()
        ' CreateDirectory does nothing when the folder already exists, so calling this on every
        ' load is harmless.
        Directory.CreateDirectory(Application.StartupPath & "\" & STRG_FDR)
    End Sub

    Public Sub formibent()
        RaiseEvent dopop(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' storage にあるシートの値を順に Form1 へ渡す。ファイルがなければ何もしない
    ''' </summary>
    Public Sub inredmesod()
        ' Only the first .ini that GetFiles returns is read, and nothing here deletes it.
        Dim fils As String() = Directory.GetFiles(Application.StartupPath & "\" & STRG_FDR, "*.ini")
        If fils.Length = 0 Then
            Exit Sub
        End If

        Dim fom As New Form1
        ' Lines are handed to txtst one by one in file order, so their order must match the order
        ' wrtfle wrote them in.
        Dim kekka As New StreamReader(fils(0), System.Text.Encoding.UTF8)
        Dim nrtext As String = kekka.ReadLine
        Do While nrtext IsNot Nothing
            fom.txtst(nrtext)
            nrtext = kekka.ReadLine
        Loop
        kekka.Close()
    End Sub

    Public Sub txt13(ByVal st13 As Integer)
        _TXT_NUM13 = st13
    End Sub

    Public Property opnfle As String
        Get
            Return _opnfle
        End Get
        Set(value As String)
            _opnfle = value
        End Set
    End Property

    ''' <summary>
    ''' data フォルダの .ini ファイルを選ぶ。キャンセルなら opnfle は ""
    ''' </summary>
    Public Sub opnfledlg()
        Dim dlg As New OpenFileDialog
        dlg.InitialDirectory = Application.StartupPath & "\" & DATA_FDR
        dlg.Filter = "見積計算書(*.ini)|*.ini"
        If dlg.ShowDialog() = DialogResult.OK Then
            _opnfle = dlg.FileName
        Else
            ' An empty path marks a cancel; iniread then throws at File.Copy and opens no form, as
            ' the tests expect.
            _opnfle = ""
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' opnfle のファイルを storage に写し、新しい Form1 で開く
    ''' </summary>
    Public Sub iniread()
        ' Overwrite is on, so opening a file with the same name again replaces the earlier copy;
        ' the copy is made before the new Form1 is shown.
        File.Copy(_opnfle, Application.StartupPath & "\" & STRG_FDR & "\" & Path.GetFileName(_opnfle), True)

        Dim fom As New Form1
        fom.Show()
    End Sub

    Public Sub _txtvlclr()
        _txtvl.Clear()
    End Sub

    Public Sub txtvl(ByVal text As String)
        _txtvl.Add(text)
    End Sub

    Public Sub cstmr(ByVal name As String)
        _cstmr.Add(name)
    End Sub

    ''' <summary>
    ''' data\得意先\図番.ini に保存する。得意先が一覧にないときは最後の名前(その他)のフォルダ
    ''' </summary>
    Public Sub svfle()
        Dim cst As String = _cstmr(_cstmr.Count - 1)
        ' _txtvl(0) is the customer and _txtvl(1) the drawing number, which becomes the file name;
        ' the customer becomes the folder only when it is in the list.
        If _cstmr.Contains(_txtvl(0)) Then
            cst = _txtvl(0)
        End If

        ' StreamWriter does not create folders, so data\customer must already exist.
        Call wrtfle(Application.StartupPath & "\" & DATA_FDR & "\" & cst & "\" & _txtvl(1) & ".ini")

        ' Both lists are emptied after a save, so the next save needs them filled again; save()
        ' does not empty them.
        _txtvl.Clear()
        _cstmr.Clear()
    End Sub

    ''' <summary>
    ''' 送信用に svfolder\save.ini に保存し、そのパスを Form1 に渡す
    ''' </summary>
    Public Sub save()
        Dim svfdr As String = Application.StartupPath & "\" & SAVE_FDR
        ' Unlike svfle's customer folder, this folder is created here if missing.
        Directory.CreateDirectory(svfdr)

        Dim svpath As String = svfdr & "\" & SAVE_FLE
        Call wrtfle(svpath)

        Dim fom As New Form1
        fom.tempas(svpath)
    End Sub

    Private Sub wrtfle(ByVal fle As String)
        ' Append is off, so the file is rewritten with one line per value in the order received.
        Dim sushin As New StreamWriter(fle, False, System.Text.Encoding.UTF8)
        Dim item As String
        For Each item In _txtvl
            sushin.WriteLine(item)
        Next
        sushin.Close()
    End Sub

End Class
