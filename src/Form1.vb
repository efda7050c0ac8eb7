' Lays out and runs an estimate sheet. When the form is shown, it places the thirteen designer
' boxes in Panel1 and builds columns of text boxes over a bitmap in PictureBox1. Positions and
' sizes come from four Shared lists that lonum and sinum append to. Values added through txtst
' during files.formload and loader.formibent are written back into the boxes by fixed slot.
' Eighty-five of the created boxes go into artxt, and TextBox_TextChanged, txtbox1, txtbox2 and
' manufact index that list directly. Saving and mailing read every box by name through sendvalues,
' in the same slot order the restore uses.
Imports System.IO
Public Class Form1
    ''' <summary>
    ''' Number of designer boxes TextBox1..TextBox13 held in Panel1. It is also used as layout index
    ''' 13, which places the TextBox30 column, and as the slot offset of TextBox20..25, so changing
    ''' it shifts those as well.
    ''' </summary>
    Public Const TXT_NUM As Integer = 13
    Private Const SAVE_FDR As String = "svfolder"       '設定ファイル用フォルダ
    Private Const SAVE_FLE As String = "save.ini"      '設定ファイル
    ''' <summary>
    ''' Name of the image file that Button1_Click writes beside the executable and then opens.
    ''' </summary>
    Private Const BMP_NAME As String = "zumenn.bmp"     '描画した図面のBMPファイル名
    ''' <summary>
    ''' Scale for the sheet bitmap. picturebitmap makes it 297*selpix by 210*selpix pixels, which is
    ''' 891 by 630 at the value 3. Form1_Shown hands the same value to sheetlayout.slpix before
    ''' locsizret runs. Being Shared, it is one value for every Form1 instance.
    ''' </summary>
    Private Shared selpix As Integer = 3                '表示フォームの大きさをどれだけするか

    'テキストボックスの位置  CODEは内容（要件定義）
    'クラスモジュール内定数なのでCONSTで定義できない
    Dim COMPNY() As String = New String(4) { _
                    "drasaro", "torvidex", "garnozo", "", "その他"
                    }
    ''' <summary>
    ''' One entry is added per lonum call. Indexes up to 30 are read when Form1_Shown lays out the
    ''' boxes, so at least 31 entries must be present by then. Shared; Form1_Shown empties them
    ''' before locsizret adds them again.
    ''' </summary>
    Private Shared _tlox As New ArrayList()
    ''' <summary>
    ''' Entry k of _tloy comes from the same lonum call as entry k of _tlox. lonum is an instance
    ''' method but writes these Shared lists, so calls made on any Form1 instance feed the layout
    ''' read here.
    ''' </summary>
    Private Shared _tloy As New ArrayList()

    'テキストボックスのサイズ  CODEは内容（要件定義）
    Private Shared _tsiw As New ArrayList()                  'ID = shiw
    ''' <summary>
    ''' Filled in parallel by sinum. The layout code reads entry k of _tsiw and _tsih together with
    ''' entry k of _tlox and _tloy, so the sinum calls must come in the same order as the lonum
    ''' calls.
    ''' </summary>
    Private Shared _tsih As New ArrayList()                  'ID = shih

    'テキストボックスに入力した値を取得
    Private Shared _txtst As New ArrayList()                 'ID = txs

    '動的に作成したテキストボックスに入力した値を取得
    Private Shared artxt As New ArrayList


#Region "参照型定義クラス"
    'フォームで発生したイベント処理
    Private WithEvents loader As New fileworks
    ''' <summary>
    ''' loader and files are separate fileworks instances. The dopop event raised by loader is
    ''' handled in loader_dopop, which then calls files, and everything saved or mailed goes through
    ''' files.
    ''' </summary>
    Dim files As New fileworks
    ''' <summary>
    ''' Supplies the sender, password and recipient shown in sendtxt, pastxt and totxt, stores them
    ''' again through Button5, Button8 and Button6, and gets tempfle through sendmail in
    ''' Button4_Click.
    ''' </summary>
    Dim mailer As New gmaile
    ''' <summary>
    ''' Receives the box count, then the scale through slpix before locsizret; the Shared Graphics g
    ''' goes to selshow.selmade, a call on the type rather than this instance.
    ''' </summary>
    Dim sheetlayout As New selshow
#End Region


    'ダイアログ表示用
    ''' <summary>
    ''' 文字列引数
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Overloads Sub Show(ByVal value As String)
    End Sub

    ''' <summary>
    ''' One value is added per multi1 call, and txtbox1 copies entries 0..10 into artxt 30..40. No
    ''' method of this class clears the list, so later calls never replace the first eleven values,
    ''' and fewer than eleven entries make txtbox1 fail with an out-of-range error.
    ''' </summary>
    Dim _multi1 As New ArrayList()
    ''' <summary>
    ''' Same rule for multi2, whose entries 0..10 txtbox1 copies into artxt 66..76.
    ''' </summary>
    Dim _multi2 As New ArrayList()

#Region "初期化"
    ''' <summary>
    ''' Path handed in through tempas and passed to mailer.sendmail by Button4_Click. It is Shared
    ''' and is Nothing until tempas has run.
    ''' </summary>
    Private Shared tempfle As String        'TEMP
#End Region


    ''' <summary>
    ''' フォーム表示時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>全てのテキストボックスの値を格納</remarks>
    Public Sub Form1_Shown(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles Me.Shown
        'クリア用
        _txtst.Clear()

#Region "初期化"
        'フォームロード時の処理
        files.formload()
        'イベント起動
        loader.formibent()
#End Region


#Region "動的"
        ' Holds the control name built in each loop, such as "TextBox5" or, in the restore block,
        ' "Textbox30".
        Dim txcont As String

        '動的に変化するため、その都度変化する様にしないとオーバーフローエラーになる
        Dim txtst As Integer        ' TEXTBOX ID 取得数値変数
#End Region


#Region "1.見積情報(本体)"
        '呼び出し直後
        'array動的TEXTBOX削除
        '二重にAC1(0～20)が呼ばれるときのエラー回避
        txtst = _txtst.Count
        ' The count is taken after formload and formibent, so it counts only values added through
        ' txtst() during those calls; the Clear at the start drops anything left in the Shared
        ' list. artxt is Shared too, and the 0..84 layout used by TextBox_TextChanged, txtbox1 and
        ' txtbox2 holds only when it is empty before the loops below add to it, so it is emptied
        ' whether or not saved values came.
        artxt.Clear()                       'グローバル変数
#End Region
        ' KeyPreview lets the form see keys before the focused box, which Form1_KeyPress needs in
        ' order to turn Enter into a move to the next control.
        Me.KeyPreview = True
        Me.ActiveControl = TextBox1

#Region "メール暗号化 SENDRECIEVE"
        'SENDCOUNT

        '送信アドレス表示
        sendtxt.Text = mailer.recnt()

        'POP
        pastxt.Text = mailer.repasw()

        '無効
        sendtxt.Enabled = False     'メール
        ' The mail fields and their save buttons start disabled. Button7_Click enables them, and
        ' each save button disables its own pair again: Button5 with sendtxt, Button8 with pastxt,
        ' Button6 with totxt.
        pastxt.Enabled = False     'パス
        totxt.Enabled = False     'TO
        Button5.Enabled = False    '保存系
        Button6.Enabled = False
        Button8.Enabled = False

        'RECIEVE
        totxt.Text = mailer.reto()
#End Region



        'TEXTBOX LOCATIONを取得
        files.txt13(TXT_NUM)
        '枠作成用
        sheetlayout.txt13(TXT_NUM)

#Region "イメージボックス切り取り分離"
        'イメージボックス用処理
        Call picturebitmap()
        '値の参照渡し
        sheetlayout.slpix = selpix
        '倍率をかけてサイズを生成
        _tlox.Clear()
        _tloy.Clear()
        _tsiw.Clear()
        _tsih.Clear()
        Call sheetlayout.locsizret()
        ' g is assigned by picturebitmap a few lines above, so this call must stay after it.
        selshow.selmade(g)
#End Region

        Dim xx As Integer
        ' Each designer box sits 4 pixels inside its cell. With a layout entry at (30, 50) and
        ' size 90 by 20, the box goes to (34, 54) with size 86 by 16. TextBox13 is placed again
        ' from entry 30 near the end of this method.
        For xx = 0 To TXT_NUM - 1
            'テキストの名前
            txcont = "TextBox" + CStr(xx + 1)
            Panel1.Controls(txcont).Location = New Point( _
                    CType(_tlox(xx) + 4, Integer), _
                    CType(_tloy(xx) + 4, Integer))
            Panel1.Controls(txcont).Size = New Size( _
                    CType(_tsiw(xx) - 4, Integer), _
                    CType(_tsih(xx) - 4, Integer))
        Next


#Region "動的テキストボックス画像内"
        ' TextBox5 gets the same handler as the artxt boxes; its text is the first value
        ' TextBox_TextChanged passes to compute.
        AddHandler TextBox5.TextChanged, _
        AddressOf TextBox_TextChanged

        Dim cnty As Integer
        ' Six boxes across one row from entry 12, each one cell width further right. With x 100
        ' and width 40 they start at 101, 141, ... 301 and are 39 wide. They are named
        ' TextBox20..25 and take artxt indexes 0..5.
        For cnty = 0 To 5
            Dim tbox20 As New TextBox
            'startは固定
            tbox20.Location = New Point( _
                    _tlox(12) + _tsiw(12) * cnty + 1, _
                    _tloy(12) + 1)

            tbox20.Multiline = True
            tbox20.TabIndex = 20 + cnty
            tbox20.Name = "TextBox" + CStr(20 + cnty)
            tbox20.Size = New Size( _
                    _tsiw(12) - 1, _
                    _tsih(12) - 1)

            tbox20.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox20.ImeMode = Windows.Forms.ImeMode.Close
            'ここで図面枠にテキストボックスを追加
            tbox20.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox20.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox20)

            ' Saved slots 13..18 go to TextBox20..25 (cnty plus TXT_NUM). The text is set before
            ' the handler is attached, so restoring it cannot run TextBox_TextChanged while artxt
            ' is still only partly filled.
            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox20.Name).Text = _txtst(cnty + TXT_NUM)
            End If
            artxt.Add(tbox20)
            AddHandler tbox20.TextChanged, _
            AddressOf TextBox_TextChanged
        Next
#End Region

#Region "見積情報(テキスト)"
        Dim cntz As Integer
        ' Twelve boxes run down from entry 13, one row height apart. TextBox30..41 are not added
        ' to artxt, so they take no part in the computation. Tab indexes step by 8 so that Tab
        ' walks across a row: row 0 gets 30 to 37 over the columns 30, 50, 70, ... 170, and row 1
        ' gets 38 to 45.
        For cntz = 0 To 11
            Dim tbox30 As New TextBox
            'LOCATIONを作成
            tbox30.Location = New Point( _
                    _tlox(TXT_NUM) + 1, _
                    _tloy(TXT_NUM) + _tsih(TXT_NUM) * cntz + 1)
            tbox30.Multiline = True
            tbox30.Name = "TextBox" + CStr(30 + cntz)
            tbox30.Size = New Size( _
                    _tsiw(TXT_NUM) - 1, _
                    _tsih(TXT_NUM) - 1)
            tbox30.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox30.TabIndex = 30 + cntz * 8
            tbox30.ImeMode = Windows.Forms.ImeMode.Close
            ' The box ends in Hiragana mode, because this later assignment replaces Close.
            tbox30.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox30.Font = New Font( _
                    "ＭＳ Ｐゴシック", 10, FontStyle.Regular)
            tbox30.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox30)
        Next
        '基本的に図面枠内の記入項目
        PictureBox1.Controls("TextBox30").Text = "▽"


#End Region

        Dim cntx As Integer
        ' The TextBox50..61 column comes from entry 14; like TextBox30..41 it stays out of artxt
        ' and keeps its tab order in step 8.
        For cntx = 0 To 11
            Dim tbox50 As New TextBox
            'LOCATIONを作成
            tbox50.Location = New Point( _
                    _tlox(14) + 1, _
                    _tloy(14) + _tsih(14) * cntx + 1)
            tbox50.Multiline = True
            tbox50.Size = New Size( _
                    _tsiw(14) - 1, _
                    _tsih(14) - 1)
            tbox50.Name = "TextBox" + CStr(50 + cntx)
            tbox50.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox50.TabIndex = 31 + cntx * 8
            tbox50.ImeMode = Windows.Forms.ImeMode.Close
            tbox50.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox50.Font = New Font( _
                    "ＭＳ Ｐゴシック", 10, FontStyle.Regular)
            tbox50.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox50)
        Next

        '基本的に図面枠内の記入項目
        PictureBox1.Controls("TextBox50").Text = "NLB"

        Dim cnti As Integer
        ' TextBox70..81 come from entry 15 and fill artxt 6..17, with saved slots 43..54; txtbox1
        ' later writes item1 into artxt 17. Each of the six 12-row columns from here uses the next
        ' layout entry, the next twelve artxt indexes and the next twelve slots.
        For cnti = 0 To 11
            Dim tbox70 As New TextBox
            'LOCATIONを作成
            tbox70.Location = New Point( _
                    _tlox(15) + 1, _
                    _tloy(15) + _tsih(15) * cnti + 1)
            tbox70.Multiline = True
            tbox70.Size = New Size( _
                    _tsiw(15) - 1, _
                    _tsih(15) - 1)
            tbox70.Name = "TextBox" + CStr(70 + cnti)
            tbox70.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox70.TabIndex = 32 + cnti * 8
            tbox70.ImeMode = Windows.Forms.ImeMode.Close
            tbox70.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox70.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox70)

            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox70.Name).Text = _txtst(cnti + 43)
            End If
            artxt.Add(tbox70)
            AddHandler tbox70.TextChanged, _
            AddressOf TextBox_TextChanged
        Next

#Region "見積情報(加工)"

        Dim cnte As Integer
        ' TextBox90..101 come from entry 16 and fill artxt 18..29, with slots 55..66; item2 from
        ' txtbox1 lands in artxt 29.
        For cnte = 0 To 11
            Dim tbox90 As New TextBox
            'LOCATIONを作成
            tbox90.Location = New Point( _
                    _tlox(16) + 1, _
                    _tloy(16) + _tsih(16) * cnte + 1)
            tbox90.Multiline = True
            tbox90.Size = New Size( _
                    _tsiw(16) - 1, _
                    _tsih(16) - 1)
            tbox90.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox90.Name = "TextBox" + CStr(90 + cnte)
            tbox90.TabIndex = 33 + cnte * 8
            tbox90.ImeMode = Windows.Forms.ImeMode.Close
            tbox90.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox90.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox90)
            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox90.Name).Text = _txtst(cnte + 55)
            End If
            artxt.Add(tbox90)
            AddHandler tbox90.TextChanged, _
            AddressOf TextBox_TextChanged
        Next


        Dim cntd As Integer
        ' TextBox110..121 come from entry 17 and fill artxt 30..41, with slots 67..78. txtbox1
        ' fills rows 0..10 from _multi1 and row 11 from item3.
        For cntd = 0 To 11
            Dim tbox110 As New TextBox
            'LOCATIONを作成
            tbox110.Location = New Point( _
                    _tlox(17) + 1, _
                    _tloy(17) + _tsih(17) * cntd + 1)
            tbox110.Multiline = True
            tbox110.Size = New Size( _
                    _tsiw(17) - 1, _
                    _tsih(17) - 1)
            tbox110.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox110.Name = "TextBox" + CStr(110 + cntd)
            tbox110.TabIndex = 34 + cntd * 8
            tbox110.ImeMode = Windows.Forms.ImeMode.Close
            tbox110.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox110.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox110)
            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox110.Name).Text = _txtst(cntd + 67)
            End If
            artxt.Add(tbox110)
            AddHandler tbox110.TextChanged, _
            AddressOf TextBox_TextChanged
        Next


        Dim cntb As Integer
        ' TextBox130..141 come from entry 18 and fill artxt 42..53, with slots 79..90; item4 lands
        ' in artxt 53.
        For cntb = 0 To 11
            Dim tbox130 As New TextBox
            'LOCATIONを作成
            tbox130.Location = New Point( _
                    _tlox(18) + 1, _
                    _tloy(18) + _tsih(18) * cntb + 1)
            tbox130.Multiline = True
            tbox130.Size = New Size( _
                    _tsiw(18) - 1, _
                    _tsih(18) - 1)
            tbox130.Name = "TextBox" + CStr(130 + cntb)
            tbox130.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox130.TabIndex = 35 + cntb * 8
            tbox130.ImeMode = Windows.Forms.ImeMode.Close
            tbox130.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox130.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox130)
            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox130.Name).Text = _txtst(cntb + 79)
            End If
            artxt.Add(tbox130)
            AddHandler tbox130.TextChanged, _
            AddressOf TextBox_TextChanged
        Next

        Dim cnts As Integer
        ' TextBox150..161 come from entry 19 and fill artxt 54..65, with slots 91..102; item5
        ' lands in artxt 65.
        For cnts = 0 To 11
            Dim tbox150 As New TextBox
            'LOCATIONを作成
            tbox150.Location = New Point( _
                    _tlox(19) + 1, _
                    _tloy(19) + _tsih(19) * cnts + 1)
            tbox150.Multiline = True
            tbox150.Size = New Size( _
                    _tsiw(19) - 1, _
                    _tsih(19) - 1)
            tbox150.Name = "TextBox" + CStr(150 + cnts)
            tbox150.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox150.TabIndex = 36 + cnts * 8
            tbox150.ImeMode = Windows.Forms.ImeMode.Close
            tbox150.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox150.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox150)
            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox150.Name).Text = _txtst(cnts + 91)
            End If
            artxt.Add(tbox150)
            AddHandler tbox150.TextChanged, _
            AddressOf TextBox_TextChanged
        Next

        Dim cnto As Integer
        ' TextBox170..181 come from entry 20 and fill artxt 66..77, with slots 103..114. Rows
        ' 0..10 take _multi2 and row 11 takes item6.
        For cnto = 0 To 11
            Dim tbox170 As New TextBox
            'LOCATIONを作成
            tbox170.Location = New Point( _
                    _tlox(20) + 1, _
                    _tloy(20) + _tsih(20) * cnto + 1)
            tbox170.Multiline = True
            tbox170.Size = New Size( _
                    _tsiw(20) - 1, _
                    _tsih(20) - 1)
            tbox170.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox170.Name = "TextBox" + CStr(170 + cnto)
            tbox170.TabIndex = 37 + cnto * 8
            tbox170.ImeMode = Windows.Forms.ImeMode.Close
            tbox170.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox170.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox170)
            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox170.Name).Text = _txtst(cnto + 103)
            End If
            artxt.Add(tbox170)
            AddHandler tbox170.TextChanged, _
            AddressOf TextBox_TextChanged
        Next

        Dim cntp As Integer
        ' Seven boxes across from entry 21, named TextBox190..196, filling artxt 78..84 with slots
        ' 115..121. Unlike the others they take the full cell height. txtbox2 and manufact write
        ' their results here.
        For cntp = 0 To 6


            Dim tbox190 As New TextBox
            'LOCATIONを作成
            tbox190.Location = New Point( _
                    _tlox(21) + _tsiw(21) * cntp + 1, _
                    _tloy(21) + 1)
            tbox190.Multiline = True
            tbox190.Name = "TextBox" + CStr(190 + cntp)
            tbox190.Size = New Size( _
                    _tsiw(21) - 1, _
                    _tsih(21))
            tbox190.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox190.TabIndex = 190 + cntp
            tbox190.ImeMode = Windows.Forms.ImeMode.Close

            tbox190.Font = New Font( _
                    "ＭＳ Ｐゴシック", 12, FontStyle.Regular)
            tbox190.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox190)
            If txtst > 0 Then
                '配置するコントロールのテキストを変更
                Me.Controls("Panel1").Controls("PictureBox1") _
                .Controls(tbox190.Name).Text = _txtst(cntp + 115)
            End If
            artxt.Add(tbox190)
            AddHandler tbox190.TextChanged, _
            AddressOf TextBox_TextChanged
        Next

#End Region

#Region "加工方法作業仕様等"
        '上
        Dim cntr As Integer
        ' Eighteen label rows from entry 22, inset 4 pixels at the top (y plus 4, height minus 4)
        ' and set in 8-point type.
        For cntr = 0 To 17
            Dim tbox200 As New TextBox
            'LOCATIONを作成
            tbox200.Location = New Point( _
                    _tlox(22) + 1, _
                    _tloy(22) + _tsih(22) * cntr + 4)
            tbox200.Multiline = True
            tbox200.Size = New Size( _
                    _tsiw(22) - 1, _
                    _tsih(22) - 4)
            tbox200.Name = "TextBox" + CStr(200 + cntr)

            tbox200.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox200.ImeMode = Windows.Forms.ImeMode.Close
            tbox200.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox200.Font = New Font( _
                    "ＭＳ Ｐゴシック", 8, FontStyle.Regular)

            PictureBox1.Controls.Add(tbox200)
        Next

        '基本的に図面枠内の記入項目
        PictureBox1.Controls("TextBox200").Text = " 材質"
        PictureBox1.Controls("TextBox201").Text = " 材料種類"
        PictureBox1.Controls("TextBox202").Text = " サイズ"
        PictureBox1.Controls("TextBox203").Text = " 数"
        PictureBox1.Controls("TextBox204").Text = " 納期"
        PictureBox1.Controls("TextBox205").Text = " 加工頻度"
        PictureBox1.Controls("TextBox206").Text = " 図面(改訂）"
        PictureBox1.Controls("TextBox207").Text = " 図面（改訂）"
        PictureBox1.Controls("TextBox208").Text = " 加工精度"
        PictureBox1.Controls("TextBox209").Text = " 表面粗さ"
        PictureBox1.Controls("TextBox210").Text = " 難易度"
        PictureBox1.Controls("TextBox211").Text = " 熱処理"
        PictureBox1.Controls("TextBox212").Text = " 表面処理"
        PictureBox1.Controls("TextBox213").Text = " 特殊工程"
        PictureBox1.Controls("TextBox214").Text = " 外注加工"
        PictureBox1.Controls("TextBox215").Text = " 機械（設備）"
        PictureBox1.Controls("TextBox216").Text = " 測定機器"
        PictureBox1.Controls("TextBox217").Text = "見積計算書"


        Dim cnt1 As Integer
        ' Check-mark column from entry 23. Each box starts as "レ" and toggles on double-click
        ' through _TXT_DCLICK. Saved slots 140..157 replace the defaults.
        For cnt1 = 0 To 17
            '02
            Dim tbox220 As New TextBox
            'LOCATIONを作成
            tbox220.Location = New Point( _
                    _tlox(23) + 1, _
                    _tloy(23) + _tsih(23) * cnt1 + 1)


            tbox220.Multiline = True
            tbox220.Size = New Size( _
                    _tsiw(23) - 1, _
                    _tsih(23) - 1)
            tbox220.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox220.Name = "TextBox" + CStr(220 + cnt1)

            tbox220.ImeMode = Windows.Forms.ImeMode.Close
            tbox220.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox220.Font = New Font( _
                    "ＭＳ Ｐゴシック", 11, FontStyle.Regular)
            tbox220.TextAlign = HorizontalAlignment.Center

            tbox220.Text = "レ"

            PictureBox1.Controls.Add(tbox220)

            AddHandler tbox220.DoubleClick, _
                    AddressOf _TXT_DCLICK
        Next

        Dim cnt2 As Integer
        ' Column TextBox240..257 from entry 24, restored from slots 158..175.
        For cnt2 = 0 To 17
            '03
            Dim tbox240 As New TextBox
            'LOCATIONを作成
            tbox240.Location = New Point( _
                    _tlox(24) + 1, _
                    _tloy(24) + _tsih(24) * cnt2 + 1)
            tbox240.Multiline = True
            tbox240.Size = New Size( _
                    _tsiw(24) - 1, _
                    _tsih(24) - 1)
            tbox240.Name = "TextBox" + CStr(cnt2 + 240)
            tbox240.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox240.ImeMode = Windows.Forms.ImeMode.Close
            tbox240.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox240.Font = New Font( _
                    "ＭＳ Ｐゴシック", 11, FontStyle.Regular)
            tbox240.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox240)

        Next


        Dim cnt3 As Integer
        ' Column TextBox260..277 from entry 25, in 9-point type with no alignment set, restored
        ' from slots 176..193.
        For cnt3 = 0 To 17
            '04
            Dim tbox260 As New TextBox
            'LOCATIONを作成
            tbox260.Location = New Point( _
                    _tlox(25) + 1, _
                    _tloy(25) + _tsih(25) * cnt3 + 1)
            tbox260.Multiline = True
            tbox260.Size = New Size( _
                    _tsiw(25) - 1, _
                    _tsih(25) - 1)
            tbox260.Name = "TextBox" + CStr(cnt3 + 260)
            tbox260.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox260.ImeMode = Windows.Forms.ImeMode.Close
            tbox260.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox260.Font = New Font( _
                    "ＭＳ Ｐゴシック", 9, FontStyle.Regular)
            PictureBox1.Controls.Add(tbox260)

        Next

        Dim cnt4 As Integer
        ' Second label column from entry 26, inset 4 pixels on every side. It gets the label texts
        ' below and is restored from slots 194..211.
        For cnt4 = 0 To 17
            Dim tbox280 As New TextBox
            'LOCATIONを作成
            tbox280.Location = New Point( _
                    _tlox(26) + 4, _
                    _tloy(26) + _tsih(26) * cnt4 + 4)
            tbox280.Multiline = True
            tbox280.Size = New Size( _
                    _tsiw(26) - 4, _
                    _tsih(26) - 4)
            tbox280.Name = "TextBox" + CStr(cnt4 + 280)
            tbox280.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox280.ImeMode = Windows.Forms.ImeMode.Close
            tbox280.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox280.Font = New Font( _
                    "ＭＳ Ｐゴシック", 8, FontStyle.Regular)
            PictureBox1.Controls.Add(tbox280)

        Next
        PictureBox1.Controls("TextBox280").Text = " ネジゲージ"
        PictureBox1.Controls("TextBox281").Text = " 冶具"
        PictureBox1.Controls("TextBox282").Text = " 工具"
        PictureBox1.Controls("TextBox283").Text = " 工具寿命"
        PictureBox1.Controls("TextBox284").Text = " 切粉"
        PictureBox1.Controls("TextBox285").Text = " 無人加工時間"
        PictureBox1.Controls("TextBox286").Text = " ミルシート"
        PictureBox1.Controls("TextBox287").Text = " 熱処理記録"
        PictureBox1.Controls("TextBox288").Text = " 寸法検査記録"
        PictureBox1.Controls("TextBox289").Text = " 提出書類"
        PictureBox1.Controls("TextBox290").Text = " 洗浄"
        PictureBox1.Controls("TextBox291").Text = " 防錆油"
        PictureBox1.Controls("TextBox292").Text = " 梱包"
        PictureBox1.Controls("TextBox293").Text = " 納入方法"
        PictureBox1.Controls("TextBox294").Text = " 納入先"
        PictureBox1.Controls("TextBox295").Text = ""
        PictureBox1.Controls("TextBox296").Text = ""
        PictureBox1.Controls("TextBox297").Text = ""


        '05レ表
        Dim cnt5 As Integer
        ' Second check-mark column from entry 27, with the same "レ" default and double-click
        ' toggle; restored from slots 212..229.
        For cnt5 = 0 To 17
            Dim tbox300 As New TextBox
            'LOCATIONを作成
            tbox300.Location = New Point( _
                    _tlox(27) + 1, _
                    _tloy(27) + _tsih(27) * cnt5 + 1)
            tbox300.Multiline = True
            tbox300.Size = New Size( _
                    _tsiw(27) - 1, _
                    _tsih(27) - 1)
            tbox300.Name = "TextBox" + CStr(cnt5 + 300)
            tbox300.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox300.ImeMode = Windows.Forms.ImeMode.Close
            tbox300.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox300.Font = New Font( _
                    "ＭＳ Ｐゴシック", 11, FontStyle.Regular)
            tbox300.TextAlign = HorizontalAlignment.Center
            tbox300.Text = "レ"
            PictureBox1.Controls.Add(tbox300)

            AddHandler tbox300.DoubleClick, _
                    AddressOf _TXT_DCLICK
        Next


        Dim cnt6 As Integer
        ' Column TextBox320..337 from entry 28, restored from slots 230..247.
        For cnt6 = 0 To 17
            Dim tbox320 As New TextBox
            'LOCATIONを作成
            tbox320.Location = New Point( _
                    _tlox(28) + 1, _
                    _tloy(28) + _tsih(28) * cnt6 + 1)
            tbox320.Multiline = True
            tbox320.Size = New Size( _
                    _tsiw(28) - 1, _
                    _tsih(28) - 1)
            tbox320.Name = "TextBox" + CStr(cnt6 + 320)
            tbox320.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox320.ImeMode = Windows.Forms.ImeMode.Close
            tbox320.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox320.Font = New Font( _
                    "ＭＳ Ｐゴシック", 11, FontStyle.Regular)
            tbox320.TextAlign = HorizontalAlignment.Center
            PictureBox1.Controls.Add(tbox320)

        Next


        Dim cnt7 As Integer
        ' Column TextBox340..357 from entry 29, restored from slots 248..265, the last slot.
        For cnt7 = 0 To 17
            Dim tbox340 As New TextBox
            'LOCATIONを作成
            tbox340.Location = New Point( _
                    _tlox(29) + 1, _
                    _tloy(29) + _tsih(29) * cnt7 + 1)
            tbox340.Multiline = True
            tbox340.Size = New Size( _
                    _tsiw(29) - 1, _
                    _tsih(29) - 1)
            tbox340.Name = "TextBox" + CStr(cnt7 + 340)
            tbox340.BorderStyle = System.Windows.Forms.BorderStyle.None
            tbox340.ImeMode = Windows.Forms.ImeMode.Close
            tbox340.ImeMode = Windows.Forms.ImeMode.Hiragana
            tbox340.Font = New Font( _
                    "ＭＳ Ｐゴシック", 9, FontStyle.Regular)
            PictureBox1.Controls.Add(tbox340)

        Next

#End Region

        ' TextBox13 was first placed from entry 12 in the loop near the top. Here it moves to one
        ' row height below entry 30's top, inset by 4.
        TextBox13.Location = New Point( _
                _tlox(30) + 4, _
                _tloy(30) + _tsih(30) + 4)
        TextBox13.Size = New Size( _
                _tsiw(30) - 4, _
                _tsih(30) - 4)

#Region "表示処理"

        ' Values are restored only when saved values were added; otherwise the defaults set above
        ' stay. Each box's slot follows the save order in sendvalues, e.g. slot 43 is TextBox70
        ' and slot 122 is TextBox200.
        If txtst > 0 Then
            'array領域に入力して置いた値を画面上に表示する

            'デフォルト値を表示
            Dim pctx As Integer
            ' Slots 0..12 go to TextBox1..13. Lookup by key ignores case, so "Textbox" finds
            ' "TextBox". The highest slot read is 265, so a load that adds fewer than 266 values
            ' fails with an out-of-range error. Setting TextBox5 here raises TextBox_TextChanged;
            ' artxt is complete by now, so its indexes up to 84 are valid.
            For pctx = 0 To TXT_NUM - 1
                'ループ式文字テキスト名
                txcont = "Textbox" + CStr(pctx + 1)

                Panel1.Controls(txcont).Text = _txtst(pctx)

            Next

            '見積情報(テキスト)
            Dim xeta As Integer
            ' The creation loops already restored slots 13..18 and 43..121, so this block covers
            ' slots 19..42 and 122..265. For example, xeta 19 maps to TextBox30 and xeta 30 to
            ' TextBox41.
            For xeta = 19 To 30
                txcont = "Textbox" + CStr(xeta + 11)

                PictureBox1.Controls(txcont).Text = _txtst(xeta)

            Next

            Dim xetb As Integer
            For xetb = 31 To 42
                txcont = "Textbox" + CStr(xetb + 19)

                PictureBox1.Controls(txcont).Text = _txtst(xetb)

            Next

#Region "加工情報(初期値取得あれば)"
            Dim pcty As Integer
            ' Each loop maps a run of eighteen slots to one 18-row column. Name bases step by 20
            ' while slot bases step by 18, so the added offset grows by 2 per column: slot 122
            ' goes to TextBox200, 140 to TextBox220 and 158 to TextBox240.
            For pcty = 122 To 139
                txcont = "Textbox" + CStr(pcty + 78)

                PictureBox1.Controls(txcont).Text = _txtst(pcty)

            Next

            Dim pctz As Integer
            For pctz = 140 To 157
                txcont = "Textbox" + CStr(pctz + 80)
                PictureBox1.Controls(txcont).Text = _txtst(pctz)
            Next

            Dim pcta As Integer
            For pcta = 158 To 175
                txcont = "Textbox" + CStr(pcta + 82)

                PictureBox1.Controls(txcont).Text = _txtst(pcta)
            Next

            Dim pctb As Integer
            For pctb = 176 To 193
                txcont = "Textbox" + CStr(pctb + 84)
                PictureBox1.Controls(txcont).Text = _txtst(pctb)
            Next

            Dim pctc As Integer
            For pctc = 194 To 211
                txcont = "Textbox" + CStr(pctc + 86)

                PictureBox1.Controls(txcont).Text = _txtst(pctc)
            Next

            Dim pctd As Integer
            For pctd = 212 To 229
                txcont = "Textbox" + CStr(pctd + 88)
                PictureBox1.Controls(txcont).Text = _txtst(pctd)
            Next

            Dim ctpctd As Integer
            For ctpctd = 230 To 247
                txcont = "Textbox" + CStr(ctpctd + 90)

                PictureBox1.Controls(txcont).Text = _txtst(ctpctd)
            Next

            Dim ctpcte As Integer
            For ctpcte = 248 To 265
                txcont = "Textbox" + CStr(ctpcte + 92)
                PictureBox1.Controls(txcont).Text = _txtst(ctpcte)
            Next


#End Region

        End If

#End Region

#Region "テキストファイル削除"

        ' Runs last and deletes every .ini file under the storage folder beside the executable,
        ' subfolders included. GetFiles throws DirectoryNotFoundException when that folder does
        ' not exist.
        Dim di As DirectoryInfo = New DirectoryInfo(Application.StartupPath + "\storage")

        '削除ファイルパスを指定
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.ini", SearchOption.AllDirectories)
        Dim fi As IO.FileInfo

        For Each fi In aryFi
            '削除実行
            System.IO.File.Delete(fi.FullName)
        Next
#End Region

    End Sub
    ''' <summary>
    ''' Runs whenever TextBox5 or any artxt box changes. A new compute object is built each time and
    ''' given TextBox5's text through txt5, with an empty text counting as "0". All 85 artxt texts
    ''' then follow in index order through ctx1, and figure runs last. Because ctx1 sees the boxes
    ''' in artxt order, reordering the creation loops in Form1_Shown changes what compute receives.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs)
        'テキスト変更イベント
        Dim cls As compute = New compute
        '初期化
        cls.ctx1clr()

        Dim txta1 As String = TextBox5.Text

        'データのない場合デフォルト値を代入
        If txta1 = "" Then
            txta1 = "0"
        End If

        '一行目表示価格の追加

        cls.txt5(txta1)

        Dim ipct1 As Integer
        ' Only artxt 0..5 (TextBox20..25) and 78..84 (TextBox190..196) go through txteror before
        ' their text is passed on. txteror overwrites its first argument, so the value passed
        ' there makes no difference.
        For ipct1 = 0 To 5
            txteror(txta1, ipct1)

            cls.ctx1(CType(artxt(ipct1), TextBox).Text)
        Next

        Dim ipct2 As Integer
        For ipct2 = 6 To 17
            '2
            '加工情報(加工)
            cls.ctx1(CType(artxt(ipct2), TextBox).Text)
        Next

        Dim ipct3 As Integer
        For ipct3 = 18 To 29
            '3
            cls.ctx1(CType(artxt(ipct3), TextBox).Text)
        Next

        Dim ipct4 As Integer
        For ipct4 = 30 To 41
            '4
            cls.ctx1(CType(artxt(ipct4), TextBox).Text)
        Next

        Dim ipct5 As Integer
        For ipct5 = 42 To 53
            '5
            cls.ctx1(CType(artxt(ipct5), TextBox).Text)
        Next

        Dim ipct6 As Integer
        For ipct6 = 54 To 65
            '6
            cls.ctx1(CType(artxt(ipct6), TextBox).Text)
        Next

        Dim ipct7 As Integer
        For ipct7 = 66 To 77
            '7
            cls.ctx1(CType(artxt(ipct7), TextBox).Text)
        Next

        Dim ipct8 As Integer
        For ipct8 = 78 To 84
            txteror("", ipct8)
            cls.ctx1(CType(artxt(ipct8), TextBox).Text)
        Next

        '単価計算開始
        cls.figure()
    End Sub

    ''' <summary>
    ''' Scans the box at artxt(index) one character at a time and accepts only digits and ".", so
    ''' "12.5" and "1.2.3" pass but "-3" does not. At the first other character it shows a message
    ''' and empties the box, which raises TextBox_TextChanged for that box again. The loop still
    ''' runs to the original length: for "1a2" the box is cleared at position 2, Mid on the empty
    ''' text returns "" at position 3, and the "" case accepts it, so no second message appears.
    ''' </summary>
    Private Sub txteror(ByVal st As String, ByVal index As Integer)

        Dim ir, sr, other As Integer
        ir = 1
        sr = 0
        other = Len(CType(artxt(index), TextBox).Text)

        For sr = ir To other                                '一文字づつ数字かどうかを確認
            st = Mid(CType(artxt(index), TextBox).Text, sr, 1)
            Select Case st
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", ""
                Case Else
                    MsgBox("数字以外の文字は入力できません。", MsgBoxStyle.Exclamation)
                    CType(artxt(index), TextBox).Text = ""
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Handles the dopop event raised by the loader instance and passes the work on to the separate
    ''' files instance.
    ''' </summary>
    Private Sub loader_dopop(ByVal sender As Object, ByVal e As System.EventArgs) Handles loader.dopop
        'fileworksのイベント通過後
        files.inredmesod()
    End Sub

    ''' <summary>
    ''' Double-click toggle for the check-mark columns TextBox220..237 and TextBox300..317: "○"
    ''' becomes "レ" and "レ" becomes "○". Any other text, including empty, is left as it is.
    ''' </summary>
    Private Sub _TXT_DCLICK(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)
        If TryCast(sender, TextBox).Text = "○" Then
            TryCast(sender, TextBox).Text = "レ"
        ElseIf TryCast(sender, TextBox).Text = "レ" Then
            TryCast(sender, TextBox).Text = "○"
        End If
    End Sub

#Region "選択(OPENDIALOG)"
    ''' <summary>
    ''' 選択ボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>作ってあるファイルを開く</remarks>
    Private Sub Button9_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button9.Click

        'メソッド呼び出し
        files.opnfledlg()
        ' opnfledlg runs outside the Try, so only an exception from iniread shows the message and
        ' keeps the form open. When iniread returns normally, the form closes.
        Try
            files.iniread()

        Catch se As Exception
            MsgBox("ファイルが選択されませんでした。" + ControlChars.NewLine & _
                    se.Message)
            Exit Sub
        End Try
        Close()
    End Sub
#End Region

    ''' <summary>
    ''' Writes computed values into the artxt boxes. The loop puts _multi1(0..10) into artxt 30..40
    ''' and _multi2(0..10) into 66..76. item1..item6 then go into the last row of each 12-row
    ''' column: artxt 17, 29, 41, 53, 65 and 77, which are TextBox81, 101, 121, 141, 161 and 181.
    ''' Each assignment that changes a box's text raises TextBox_TextChanged.
    ''' </summary>
    Public Sub txtbox1(ByVal item1 As Decimal, ByVal _
            item2 As Decimal, ByVal item3 As Decimal, _
            ByVal item4 As Decimal, ByVal item5 As Decimal, _
            ByVal item6 As Decimal)
        Dim _i As Integer

        For _i = 0 To 10
            DirectCast(artxt(_i + 30), TextBox).Text = _multi1(_i)

            DirectCast(artxt(_i + 66), TextBox).Text = _multi2(_i)

        Next

        DirectCast(artxt(17), TextBox).Text = item1

        DirectCast(artxt(29), TextBox).Text = item2

        DirectCast(artxt(41), TextBox).Text = item3

        DirectCast(artxt(53), TextBox).Text = item4

        '加工レートをテキストに表示
        DirectCast(artxt(65), TextBox).Text = item5

        DirectCast(artxt(77), TextBox).Text = item6

    End Sub

    Public Sub multi1(ByVal item As Decimal)
        _multi1.Add(item)
    End Sub

    Public Sub multi2(ByVal item As Decimal)
        _multi2.Add(item)
    End Sub

    '複合TEXTED

    Public Sub txtbox2(ByVal item1 As Decimal, _
            ByVal item2 As Decimal, ByVal item3 As Decimal, _
            ByVal item4 As Decimal, ByVal item5 As Decimal, _
            ByVal item6 As Decimal)

        '表示
        DirectCast(artxt(78), TextBox).Text = item1

        ' item1..item6 go to artxt 78, 79, 81, 82, 83 and 84 (TextBox190, 191 and 193..196). artxt
        ' 80, TextBox192, is left to manufact.
        DirectCast(artxt(79), TextBox).Text = item2

        DirectCast(artxt(81), TextBox).Text = item3

        '測定数
        DirectCast(artxt(82), TextBox).Text = item4

        DirectCast(artxt(83), TextBox).Text = item5

        DirectCast(artxt(84), TextBox).Text = item6

    End Sub

    ''' <summary>
    ''' Writes one value into artxt 80, TextBox192, the one box of the seven-box row that txtbox2
    ''' skips.
    ''' </summary>
    Public Sub manufact(ByVal item As Decimal)

        DirectCast(artxt(80), TextBox).Text = item

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, looking into nested containers and
    ''' wrapping after the last one. Marking the key handled keeps the carriage return out of the
    ''' multiline boxes.
    ''' </summary>
    Private Sub Form1_KeyPress(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                    Handles MyBase.KeyPress
        'KEYイベント処理
        'キーが押されたときの処理

        If e.KeyChar = vbCr Then
            Dim ctl As Control = Me.ActiveControl
            Me.SelectNextControl(ctl, True, True, True, True)
            e.Handled = True
        End If
    End Sub


#Region "イメージボックス内にテキストボックス追加し選択情報"

    ''' <summary>
    ''' Appends one saved value. Values must arrive in the slot order sendvalues writes, since
    ''' Form1_Shown reads them back by position.
    ''' </summary>
    Public Sub txtst(ByVal item As String)
        _txtst.Add(item)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button1.Click

        '印刷

        Dim bap1 As New System.Drawing.Bitmap( _
                PictureBox1.Width, PictureBox1.Height)

        ' 切り出す元となるコントロールをイメージに描画

        Dim cont As String
        Dim xx As Integer
        ' The loop covers TextBox1 through TextBox14 (TXT_NUM plus one). Adding a control to
        ' PictureBox1.Controls takes it out of Panel1, so the designer boxes become children of
        ' the picture box and are drawn with the sheet below. They stay there afterwards, and
        ' sendvalues still finds them because it searches Panel1 including nested children.
        For xx = 0 To TXT_NUM
            cont = "TextBox" + CStr(xx + 1)
            PictureBox1.Controls.Add(Panel1.Controls(cont))
        Next

        ' Renders the picture box, its bitmap and all child boxes into bap1 at the picture box's
        ' own size. The file beside the executable is replaced on every click, and Process.Start
        ' then opens it with the program the shell associates with it.
        PictureBox1.DrawToBitmap( _
                bap1, New Rectangle(0, 0, PictureBox1.Width, _
                PictureBox1.Height))
        bap1.Save(Application.StartupPath & "\" & _
                BMP_NAME)
        bap1.Dispose()

        Call System.Diagnostics.Process.Start(Application.StartupPath & "\" & _
                BMP_NAME)
    End Sub

#End Region


#Region "図面情報枠分けビットマップ"

    ''' <summary>
    ''' Shared, so each call of picturebitmap replaces it for every instance.
    ''' </summary>
    Private Shared g As System.Drawing.Graphics     'ID = grp　グラフィック処理

    ''' <summary>
    ''' Gives PictureBox1 a fresh bitmap of 297*selpix by 210*selpix pixels and keeps a Graphics for
    ''' that bitmap in g. Form1_Shown passes g to selshow.selmade right after this call.
    ''' </summary>
    Private Sub picturebitmap()

        PictureBox1.Image = New System.Drawing.Bitmap( _
                297 * selpix, 210 * selpix)
        g = System.Drawing.Graphics.FromImage(PictureBox1.Image)
    End Sub

#End Region


#Region "図面情報枠分け処理レイアウト情報ごと及びサイズ分け"
    '各テキストボックスのロケーションとサイズを掛け合わせた数を取得

    ''' <summary>
    ''' テキストボックスのロケーション呼出
    ''' </summary>
    ''' <param name="item1"></param>
    ''' <param name="item2"></param>
    ''' <remarks></remarks>
    Public Sub lonum(ByVal item1 As Integer, ByVal item2 As Integer)
        '倍率を掛けた数字取得
        _tlox.Add(item1)
        _tloy.Add(item2)
    End Sub

    ''' <summary>
    ''' テキストボックスのサイズ呼出
    ''' </summary>
    ''' <param name="itemw"></param>
    ''' <param name="itemh"></param>
    ''' <remarks></remarks>
    Public Sub sinum(ByVal itemw As Integer, ByVal itemh As Integer)
        '倍率を掛けた数字取得
        _tsiw.Add(itemw)
        ' The n-th sinum call gives the cell size that is read together with the n-th lonum
        ' position.
        _tsih.Add(itemh)
        Exit Sub

    End Sub

#End Region

#Region "保存"
    ''' <summary>
    ''' 保存ボタンクリックイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>保存する</remarks>
    Private Sub Button2_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button2.Click

        'fileworksに記入済みテキストを送る

        files._txtvlclr()

        'from form1　to fileworks
        Call sendvalues()

        ' The empty fourth entry is passed like the other names.
        Dim ini1 As Integer
        For ini1 = 0 To 4
            files.cstmr(COMPNY(ini1))
        Next

        ' files now holds this sheet's 266 values, cleared before sendvalues, followed by the five
        ' customer names in array order.
        files.svfle()

    End Sub
#End Region

    Private Sub Button3_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button3.Click

        '検索
        Dim form2 As New Form2

        ' Form2 gets the same five names in array order, including the empty fourth one, before it
        ' is shown; this form then closes.
        Dim inta As Integer
        For inta = 0 To 4
            form2.cstmrf2(COMPNY(inta))
        Next

        form2.Show()
        Close()

    End Sub

    '保存
    '検索
    Private Sub sendvalues()

        ' Sends all 266 sheet values to fileworks in a fixed order. The order is TextBox1..13
        ' (slots 0..12), TextBox20..25 (13..18), the eight 12-row columns 30, 50, 70, 90, 110,
        ' 130, 150 and 170 (19..114), TextBox190..196 (115..121), then the eight 18-row columns
        ' 200..340 (122..265). Form1_Shown reads _txtst back by these same slots, so a change here
        ' needs the same change there.
        Dim boxname As String

        'TEXT初期化
        Dim ini1 As Integer
        ' Slots 0..12. Find with searchAllChildren set to True still reaches these boxes after
        ' Button1_Click has moved them into PictureBox1, which sits inside Panel1. The other loops
        ' look only at PictureBox1's own controls. A missing name makes the (0) index fail.
        For ini1 = 1 To TXT_NUM
            'テキストの名前
            boxname = "TextBox" + CStr(ini1)

            'fileworksにデータを送る
            files.txtvl(Panel1.Controls.Find(boxname, True)(0).Text)
        Next

        Dim ini20 As Integer
        For ini20 = 0 To 5
            '文字部見出項目
            boxname = "TextBox" + CStr(ini20 + 20)

            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim ini30 As Integer
        For ini30 = 0 To 11
            '文字部見出項目
            boxname = "TextBox" + CStr(ini30 + 30)

            files.txtvl(PictureBox1.Controls(boxname).Text)
        Next

        Dim ini50 As Integer
        For ini50 = 0 To 11

            boxname = "TextBox" + CStr(ini50 + 50)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim ini70 As Integer
        For ini70 = 0 To 11

            boxname = "TextBox" + CStr(ini70 + 70)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim ini90 As Integer
        For ini90 = 0 To 11

            boxname = "TextBox" + CStr(ini90 + 90)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next


        Dim ini110 As Integer
        For ini110 = 0 To 11

            boxname = "TextBox" + CStr(ini110 + 110)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim ini130 As Integer
        For ini130 = 0 To 11

            boxname = "TextBox" + CStr(ini130 + 130)

            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next


        Dim ini150 As Integer
        For ini150 = 0 To 11

            boxname = "TextBox" + CStr(ini150 + 150)


            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim ini170 As Integer
        For ini170 = 0 To 11

            boxname = "TextBox" + CStr(ini170 + 170)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next



        '複合
        Dim pitinita As Integer
        For pitinita = 0 To 6

            boxname = "TextBox" + CStr(pitinita + 190)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next
        '加工
        Dim pitinitv As Integer
        For pitinitv = 0 To 17
            boxname = "TextBox" + CStr(pitinitv + 200)
            '文字部見出項目
            files.txtvl(PictureBox1.Controls(boxname).Text)
        Next

        Dim pitinit As Integer
        For pitinit = 0 To 17

            boxname = "TextBox" + CStr(pitinit + 220)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next


        Dim pitinitw As Integer
        For pitinitw = 0 To 17

            boxname = "TextBox" + CStr(pitinitw + 240)

            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim pitinitx As Integer
        For pitinitx = 0 To 17

            boxname = "TextBox" + CStr(pitinitx + 260)

            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim pitinity As Integer
        For pitinity = 0 To 17

            boxname = "TextBox" + CStr(pitinity + 280)

            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next


        Dim pitinitz As Integer
        For pitinitz = 0 To 17

            boxname = "TextBox" + CStr(pitinitz + 300)


            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next
        Dim pitinita2 As Integer
        For pitinita2 = 0 To 17

            boxname = "TextBox" + CStr(pitinita2 + 320)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

        Dim pitinita3 As Integer
        For pitinita3 = 0 To 17

            boxname = "TextBox" + CStr(pitinita3 + 340)
            files.txtvl(PictureBox1.Controls(boxname).Text)

        Next

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button4.Click
        'メール送信
        '①見積計算書を保存
        '②メール送信

        Call sendvalues()
        ' Unlike Button2_Click, the value list is cleared after the mail call rather than before
        ' sendvalues. files.save is called instead of svfle, and no customer names are added.
        files.save()

        ' tempfle is whatever path tempas last received; this method does not set it.
        mailer.sendmail(tempfle)

        '初期化
        files._txtvlclr()

    End Sub

    Public Sub tempas(ByVal pas As String)
        tempfle = pas
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button5.Click
        '送信アドレス保存

        mailer.sendcnt = sendtxt.Text

        ' The new sender text is stored on mailer before svcnt is called. The field and its button
        ' then stay disabled until Button7_Click.
        mailer.svcnt()

        Button5.Enabled = False    '保存系 
        sendtxt.Enabled = False     'メール
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button8.Click

        mailer.pasword = pastxt.Text

        ' Same order for the password: the pasword property is set first, then svpasw is called.
        mailer.svpasw()
        Button8.Enabled = False    '保存系 
        pastxt.Enabled = False     'パス
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button6.Click

        mailer.tocnt = totxt.Text

        ' Same order for the recipient: the tocnt property is set first, then svto is called.
        mailer.svto()

        '無効 
        Button6.Enabled = False    '保存系
        totxt.Enabled = False     'TO
    End Sub

    '変更ボタンクリックすれば有効になる
    '編集待機
    Private Sub Button7_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Button7.Click
        sendtxt.Enabled = True     'メール
        pastxt.Enabled = True     'パス
        totxt.Enabled = True     'TO
        'テキストフォーカス
        sendtxt.Focus()
        ' Focus is called three times in a row, so totxt, the last one, ends up with the focus.
        pastxt.Focus()
        totxt.Focus()
        Button5.Enabled = True    '保存系
        Button6.Enabled = True
        Button8.Enabled = True
    End Sub


    ''' <summary>
    ''' Shows a fixed credit line followed by the product name and version that Application reads
    ''' from the assembly's attributes.
    ''' </summary>
    Private Sub help_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles help.Click
        'ヘルプ表示
        MsgBox("制作　　" + "renlefen　quareza" + vbNewLine + _
                Application.ProductName + vbNewLine + Application.ProductVersion)
    End Sub

End Class
