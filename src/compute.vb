''' <summary>
''' 単価計算。Form1 から数と artxt の85個の値を受け取り、結果を Form1 のメソッドで表示する。
''' ctx1 の順番: 0..5 材料行(＠kg, ＠cut, その他, 材料費, ＠/kg, 熱処理費)、6..17 加工時間、
''' 18..29 加工＠、30..41 加工金額、42..53 段取時間、54..65 段取＠、66..77 段取金額
''' (各列 0..10 が工程、11 が合計行)、78..84 材料費, 熱処理費, 加工費, 表面処理, 管理費, その他, 合計。
''' </summary>
Public Class compute
    Private Const ROW_NUM As Integer = 11                '工程の行数

    Private _txt5 As Decimal
    ''' <summary>
    ''' figure reads this list by fixed index in the order the class summary gives, so it needs at
    ''' least 84 entries, index 83 being the highest one read; a shorter list makes an index read
    ''' throw.
    ''' </summary>
    Private _ctx1 As New ArrayList()

    Public Sub ctx1clr()
        _ctx1.Clear()
    End Sub

    Public Sub txt5(ByVal text As String)
        _txt5 = tonum(text)
    End Sub

    Public Sub ctx1(ByVal text As String)
        _ctx1.Add(tonum(text))
    End Sub

    ''' <summary>
    ''' 単価計算開始。全ての結果を計算してから、一つの Form1 に渡す
    ''' </summary>
    Public Sub figure()
        ' Only rows 0 to 10 are computed; slot 11 of each column, the total row, is never read as
        ' input.
        Dim kako(ROW_NUM - 1) As Decimal             '加工金額
        Dim dandori(ROW_NUM - 1) As Decimal          '段取金額
        Dim kjikan, kkingaku, djikan, dkingaku As Decimal
        Dim r As Integer

        For r = 0 To ROW_NUM - 1
            ' An amount is time times rate, e.g. 2 h at 3000 gives 6000.
            kako(r) = _ctx1(6 + r) * _ctx1(18 + r)
            dandori(r) = _ctx1(42 + r) * _ctx1(54 + r)
            kjikan += _ctx1(6 + r)
            kkingaku += kako(r)
            djikan += _ctx1(42 + r)
            dkingaku += dandori(r)
        Next

        '段取はロットで割る(数が0なら全額)
        Dim kakohi As Decimal = kkingaku + dkingaku
        ' The setup amount is spread over the quantity, e.g. 9000 + 4500 / 8 = 9000 + 563 = 9563.
        If _txt5 <> 0 Then
            kakohi = kkingaku + divide(dkingaku, _txt5)
        End If

        ' Material cost adds slots 3, 1 and 2, e.g. 1000 + 200 + 100 = 1300.
        Dim zairyo As Decimal = _ctx1(3) + _ctx1(1) + _ctx1(2)
        Dim netsu As Decimal = _ctx1(5)
        ' Slots 81 to 83 go into the total as typed; they are not recomputed.
        Dim goukei As Decimal = zairyo + netsu + kakohi + _ctx1(81) + _ctx1(82) + _ctx1(83)

        ' Each call builds a new Form1, and the results reach it only through these method calls.
        Dim fom As New Form1
        For r = 0 To ROW_NUM - 1
            fom.multi1(kako(r))
        Next
        For r = 0 To ROW_NUM - 1
            fom.multi2(dandori(r))
        Next
        fom.txtbox1(kjikan, divide(kkingaku, kjikan), kkingaku, djikan, divide(dkingaku, djikan), dkingaku)
        fom.manufact(kakohi)
        fom.txtbox2(zairyo, netsu, _ctx1(81), _ctx1(82), _ctx1(83), goukei)
    End Sub

    '割り算は整数に丸める(0で割るときは0)
    Private Function divide(ByVal a As Decimal, ByVal b As Decimal) As Decimal
        If b = 0 Then
            Return 0
        End If
        ' AwayFromZero turns 562.5 into 563 rather than 562, and 9000 / 3.5 = 2571.43 into 2571.
        Return Math.Round(a / b, MidpointRounding.AwayFromZero)
    End Function

    '数字でない文字は0
    Private Function tonum(ByVal text As String) As Decimal
        Dim num As Decimal
        If Decimal.TryParse(text, num) Then
            Return num
        End If
        Return 0
    End Function

End Class
