Imports System.Net.Mail
Imports System.Net
Imports System.IO

Public Class gmaile
    ''' <summary>
    ''' These backing fields are Shared, so a value set through one instance is seen by every
    ''' instance.
    ''' </summary>
    Private Shared _sendcnt As String
    Private Shared _pasword As String
    Private Shared _tocnt As String

    Const MAIN_ST As String = "添付ファイルをデスクトップにダウンロードしてください。"
    Const SUB_ST As String = "見積計算書"

    ''' <summary>
    ''' Sends the file fle as an attachment. The sender, password and recipient are read from the
    ''' ini files through recnt, repasw and reto rather than from the properties, so new values only
    ''' take effect after svcnt, svpasw and svto have run.
    ''' </summary>
    Public Sub sendmail(ByVal fle As String)
        'ここからメールを送る
        Dim smtpHost As String = My.Settings.smtpHost
        Dim smtpPort As Integer = My.Settings.smtpPort

        Dim sendFromAddress As String = Me.recnt()

        Dim sendToAddress As String = Me.reto()
        Dim subjectContent As String = SUB_ST
        Dim mainContent As String = MAIN_ST

        Dim MySmtp As New SmtpClient(smtpHost, smtpPort)
        MySmtp.EnableSsl = True
        Dim pasw As String = Me.repasw()

        ' The sender address is also used as the SMTP user name.
        MySmtp.Credentials = New NetworkCredential(sendFromAddress, pasw)

        Dim MyMessage As New MailMessage(sendFromAddress, sendToAddress, subjectContent, mainContent)

        '添付つきファイルをセットする
        Dim attfile As New Attachment(fle)
        MyMessage.Attachments.Add(attfile)
        ' Finally disposes the attachment, which releases its file, even when Send throws; the
        ' exception still reaches the caller.
        Try
            MySmtp.Send(MyMessage)
        Finally
            attfile.Dispose()
            MyMessage.Dispose()
            MySmtp.Dispose()
        End Try

    End Sub

    Public Property sendcnt As String
        Get
            Return _sendcnt
        End Get
        Set(value As String)
            _sendcnt = value
        End Set
    End Property
    Public Property pasword As String
        Get
            Return _pasword
        End Get
        Set(value As String)
            _pasword = value
        End Set
    End Property

    Public Property tocnt As String
        Get
            Return _tocnt
        End Get
        Set(value As String)
            _tocnt = value
        End Set
    End Property

    Public Sub svcnt()
        ' Passing False overwrites acount.ini with a single line, and recnt reads back only the
        ' first line.
        Dim sushin As New StreamWriter(Application.StartupPath & "\" & "acount" & ".ini", False)
        sushin.WriteLine(_sendcnt)
        sushin.Close()

    End Sub

    Public Sub svpasw()
        Dim sushin As New StreamWriter(Application.StartupPath & "\" & "pasword" & ".ini", False)
        'パスワードはこのユーザーだけが戻せる形で保存する
        sushin.WriteLine(Convert.ToBase64String(ProtectedData.Protect(Text.Encoding.UTF8.GetBytes(_pasword), Nothing, DataProtectionScope.CurrentUser)))
        sushin.Close()
    End Sub

    Public Sub svto()
        Dim sushin As New StreamWriter(Application.StartupPath & "\" & "toacount" & ".ini", False)
        sushin.WriteLine(_tocnt)
        sushin.Close()
    End Sub

    Public Function recnt() As String
        Dim kekka As StreamReader
        Dim nrtext As String
        ' A missing file raises FileNotFoundException here, which is not caught.
        kekka = New StreamReader(Application.StartupPath & "\" & "acount" & ".ini")
        nrtext = kekka.ReadLine
        kekka.Close()
        Return nrtext
    End Function

    Public Function repasw() As String
        Dim kekka As StreamReader
        Dim nrtext As String
        kekka = New StreamReader(Application.StartupPath & "\" & "pasword" & ".ini")
        nrtext = kekka.ReadLine
        kekka.Close()
        Try
            ' A line that is not Base64 or cannot be unprotected lands in Catch and is returned
            ' unchanged; for an empty file ReadLine gives Nothing, FromBase64String throws, and
            ' Nothing is returned.
            Return Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(nrtext), Nothing, DataProtectionScope.CurrentUser))
        Catch ex As Exception
            '空のファイル、または保護する前に保存したパスワード
            Return nrtext
        End Try
    End Function

    Public Function reto() As String
        Dim kekka As StreamReader
        Dim nrtext As String
        kekka = New StreamReader(Application.StartupPath & "\" & "toacount" & ".ini")
        nrtext = kekka.ReadLine
        kekka.Close()
        Return nrtext
    End Function

End Class
