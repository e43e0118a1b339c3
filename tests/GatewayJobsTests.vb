Imports System.Net
Imports System.Collections.Specialized
Imports Xunit

''' <summary>
''' Each job of the window through SMSFunctions, as Form1 calls it: the proxy, the App.config
''' address and the gateway stand-in over HTTP, with the stand-in's sample account.
''' </summary>
Public Class GatewayJobsTests
    Implements IClassFixture(Of GatewayFixture)

    Private Const Serial As String = "DEMO-0001"
    Private Const Key As String = "demo-key"
    Private Const Email As String = "tester@example.com"
    Private Const Recipient As String = "+447700900123"
    Private ReadOnly gateway As GatewayFixture
    Private ReadOnly sms As New SMSFunctions()

    Public Sub New(gateway As GatewayFixture)
        Me.gateway = gateway
    End Sub

    Private Shared Function Bitmap() As Byte()
        Return New Byte() {AscW("B"c), AscW("M"c), 1, 2, 3}
    End Function

    <Fact>
    Public Sub TextSMS()
        Dim msgId As String = ""
        Assert.Equal(0, sms.SendTextSMS(Serial, Key, Recipient, "Hello", Email, "BelnoRia", 0, msgId))
        Assert.NotEmpty(msgId)
        Assert.Equal(10, sms.SendTextSMS(Serial, "wrong", Recipient, "Hello", Email, "BelnoRia", 0, msgId))
        Assert.Equal(8, sms.SendTextSMS(Serial, Key, "07700x", "Hello", Email, "BelnoRia", 0, msgId))
    End Sub

    <Fact>
    Public Sub ScheduledSMS2IsCancelledOnce()
        Dim msgId As String = ""
        Dim tomorrow As String = Date.UtcNow.AddDays(1).ToString("yyyyMMdd:HH:mm:ss")
        Assert.Equal(0, sms.SendSMS2(Serial, Key, Recipient, Text.Encoding.ASCII.GetBytes("Later"), Email, "", "BelnoRia", tomorrow, 0, msgId))
        Assert.Equal(0, sms.DeleteSchedule(Serial, Key, msgId))
        Assert.NotEqual(0, sms.DeleteSchedule(Serial, Key, msgId))
        Assert.Equal(70, sms.SendSMS2(Serial, Key, Recipient, Text.Encoding.ASCII.GetBytes("Later"), Email, "", "BelnoRia", "tomorrow", 0, msgId))
    End Sub

    <Fact>
    Public Sub MessageStatus()
        Dim msgId As String = "", status As String = ""
        Dim tomorrow As String = Date.UtcNow.AddDays(1).ToString("yyyyMMdd:HH:mm:ss")
        Assert.Equal(0, sms.SendSMS2(Serial, Key, Recipient, Nothing, Email, "", "", tomorrow, &HFF, msgId))
        Assert.Equal(0, sms.GetMessageStatus(Serial, Key, msgId, status))
        Assert.Equal("Scheduled", status)
        Assert.Equal(0, sms.DeleteSchedule(Serial, Key, msgId))
        Assert.Equal(0, sms.GetMessageStatus(Serial, Key, msgId, status))
        Assert.Equal("Cancelled", status)
        Assert.NotEqual(0, sms.GetMessageStatus(Serial, Key, "no-such-message", status))
    End Sub

    <Fact>
    Public Sub BinarySMS()
        Dim msgId As String = ""
        Assert.Equal(0, sms.SendBinarySMS(Serial, Key, Recipient, Bitmap(), "23415", Email, &H1582, msgId))
        Assert.NotEmpty(msgId)
        ' Type &H1582 needs the bitmap header and a five-digit extra parameter; these bytes lack
        ' the header, giving 14.
        Assert.Equal(14, sms.SendBinarySMS(Serial, Key, Recipient, New Byte() {1, 2, 3}, "23415", Email, &H1582, msgId))
    End Sub

    <Fact>
    Public Sub MMSCreateAddSend()
        Dim transId As String = ""
        Dim msgId As String = ""
        Assert.Equal(0, sms.CreateMMS(Serial, Key, transId))
        Assert.NotEmpty(transId)
        Assert.Equal(0, sms.AddMMSContent(Serial, Key, transId, Bitmap(), "image/bmp"))
        Assert.Equal(0, sms.SendMMS(Serial, Key, transId, "Subject", Recipient, Email, msgId))
        Assert.NotEmpty(msgId)
        ' An unknown transaction gives 41 when adding content, while sending on it would give 42.
        Assert.Equal(41, sms.AddMMSContent(Serial, Key, "no-such-transaction", Bitmap(), "image/bmp"))
    End Sub

    <Fact>
    Public Sub WAPSI()
        Dim msgId As String = ""
        Assert.Equal(0, sms.SendWAPSI(Serial, Key, Recipient, "http://wap.example.com/", "News", Email, msgId))
        Assert.NotEmpty(msgId)
    End Sub

    <Fact>
    Public Sub IncomingReply()
        Dim replyEmail As String = Guid.NewGuid().ToString("N") & "@example.com"
        Dim msgId As String = ""
        Assert.Equal(0, sms.SendTextSMS(Serial, Key, Recipient, "Reply?", replyEmail, "", 1, msgId))
        Using client As New WebClient()
            client.UploadValues(New Uri(gateway.Address, "/reply"), New NameValueCollection From {{"msgid", msgId}, {"text", "Yes"}})
        End Using
        Dim sender As String = "", content As String = "", timestamp As String = "", left As String = ""
        Assert.Equal(0, sms.GetIncomingMessages(Serial, Key, replyEmail, sender, content, timestamp, left))
        ' The sender is the message's first recipient, and 0 replies are left once this one is
        ' taken.
        Assert.Equal({Recipient, "Yes", "0"}, {sender, content, left})
        Assert.NotEqual(0, sms.GetIncomingMessages(Serial, Key, replyEmail, sender, content, timestamp, left))
    End Sub

End Class
