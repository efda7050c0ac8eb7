Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>The mail address settings and 送信 through the SMTP stand-in in stubs/.</summary>
Public Class MailTests

    Public Sub New()
        FreshStart()
    End Sub

    ''' <summary>
    ''' Button7 unlocks the three fields; the clicks on 5, 8 and 6 that follow store them and leave
    ''' those buttons disabled, as the next test checks.
    ''' </summary>
    Private Shared Sub SaveAddresses(fom As Form1, account As String, password As String, toAddress As String)
        fom.Button7.PerformClick()
        fom.sendtxt.Text = account
        fom.pastxt.Text = password
        fom.totxt.Text = toAddress
        fom.Button5.PerformClick()
        fom.Button8.PerformClick()
        fom.Button6.PerformClick()
    End Sub

    <Fact>
    Public Sub TheAddressesAreSavedAndShownInANewWindow()
        Dim fom As Form1 = ShowForm1()
        SaveAddresses(fom, "office@example.com", "s3cret", "buyer@example.com")

        Assert.False(fom.Button5.Enabled Or fom.Button6.Enabled Or fom.Button8.Enabled)
        ' The account and the to address are stored as the first line of .ini files in the startup
        ' folder.
        Assert.Equal("office@example.com", File.ReadAllLines(Path.Combine(Application.StartupPath, "acount.ini"))(0))
        ' The password file must not hold the password as plain text.
        Assert.DoesNotContain("s3cret", File.ReadAllText(Path.Combine(Application.StartupPath, "pasword.ini")))
        Assert.Equal("buyer@example.com", File.ReadAllLines(Path.Combine(Application.StartupPath, "toacount.ini"))(0))

        Dim again As Form1 = ShowForm1()
        ' A new Form1 reads all three back, the password included as typed, and shows them locked.
        Assert.Equal({"office@example.com", "s3cret", "buyer@example.com"}, {again.sendtxt.Text, again.pastxt.Text, again.totxt.Text})
        Assert.False(again.sendtxt.Enabled Or again.pastxt.Enabled Or again.totxt.Enabled)
    End Sub

    <Fact>
    Public Sub SendMailsTheSheetToTheSavedAddress()
        Const port As Integer = 2588
        Dim mailbox As String = Path.Combine(Application.StartupPath, "mailbox-" & Now.Ticks)
        ' The stub SMTP server gets the mailbox folder and the port as arguments and writes each
        ' mail it receives into that folder.
        Dim stub As Process = Process.Start("/usr/bin/python3", String.Join(" ",
            Path.GetFullPath(Path.Combine(Application.StartupPath, "../../../../stubs/smtp_stub.py")), mailbox, port))
        Try
            ' The stub is ready once a TCP connection to the port succeeds.
            WaitFor(Function() Listening(port))
            ' The settings point the sender at the local stub in place of a real server.
            WindowsApplication1.My.MySettings.Default("smtpHost") = "localhost"
            WindowsApplication1.My.MySettings.Default("smtpPort") = port

            Dim fom As Form1 = ShowForm1()
            SaveAddresses(fom, "office@example.com", "s3cret", "buyer@example.com")
            fom.TextBox1.Text = "garnozo"
            fom.TextBox2.Text = "M-7"
            Box(fom, "TextBox70").Text = "2"
            Box(fom, "TextBox90").Text = "3000"
            ' The sheet is saved first; then each Button4 click sends one mail, so two clicks give
            ' two mails.
            fom.Button2.PerformClick()
            fom.Button4.PerformClick()
            fom.Button4.PerformClick()

            ' The mail files are sorted by name so the first mail is read first.
            Dim mails As String() = Directory.GetFiles(mailbox).OrderBy(Function(f) f).ToArray()
            Assert.Equal(2, mails.Length)
            Dim mail As String = File.ReadAllText(mails(0))
            Assert.Matches("(?m)^From: office@example.com\r?$", mail)
            Assert.Matches("(?m)^To: buyer@example.com\r?$", mail)
            ' The subject is checked after decoding, since it travels as a UTF-8 encoded word.
            Assert.Equal("見積計算書", Subject(mail))
            ' The attachment must carry the same values, in the same order, as the saved sheet, in
            ' both mails.
            Assert.Equal(SheetValues(fom), Attachment(mail))
            Assert.Equal(SheetValues(fom), Attachment(File.ReadAllText(mails(1))))
        Finally
            ' Kill sits in Finally, so the stub stops even when an assertion fails.
            stub.Kill()
        End Try
    End Sub

    Private Shared Function Listening(port As Integer) As Boolean
        Try
            ' A refused connection throws SocketException, which is read as not yet listening.
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    ''' <summary>The subject, from its quoted-printable encoded word (=?utf-8?Q?...?=).</summary>
    Private Shared Function Subject(mail As String) As String
        Dim bytes As New List(Of Byte)
        ' In Q encoding an underscore stands for a space, so it is turned back before the bytes
        ' are rebuilt.
        Dim text As String = Regex.Match(mail, "(?mi)^Subject: =\?utf-8\?Q\?(.*)\?=").Groups(1).Value.Replace("_", " ")
        Dim i As Integer = 0
        Do While i < text.Length
            If text(i) = "="c Then
                ' Each =XX is one byte written in hex, e.g. =41 becomes 65.
                bytes.Add(Convert.ToByte(text.Substring(i + 1, 2), 16))
                i += 3
            Else
                ' Any other character is taken as the single byte of its own code.
                bytes.Add(AscW(text(i)))
                i += 1
            End If
        Loop
        ' Japanese characters span several bytes, so the bytes are decoded together as UTF-8.
        Return Encoding.UTF8.GetString(bytes.ToArray())
    End Function

    ''' <summary>The lines of the attached save.ini.</summary>
    Private Shared Function Attachment(mail As String) As String()
        ' The base64 body starts after the blank line that follows the header naming save.ini.
        Dim part As Match = Regex.Match(mail, "filename=""?save\.ini""?\r?\n\r?\n([A-Za-z0-9+/=\r\n]+)")
        Dim bytes As Byte() = Convert.FromBase64String(part.Groups(1).Value)
        Using reader As New StreamReader(New MemoryStream(bytes), Encoding.UTF8)
            ' CR is removed and the text split on LF; the final line ends with a newline, so the
            ' last element is empty and Take drops it.
            Dim lines As String() = reader.ReadToEnd().Replace(vbCr, "").Split(ControlChars.Lf)
            Return lines.Take(lines.Length - 1).ToArray()
        End Using
    End Function

End Class
