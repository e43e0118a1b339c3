' Stands in for the SMS gateway's web service, which can't be had here: the SOAP contract that
' BelnoRia's proxy calls, and the work behind it. Accounts come from appsettings.json; messages,
' MMS transactions and replies are held in memory for the life of the process.
Imports System.Globalization
Imports System.ServiceModel
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Extensions.Configuration

<ServiceContract(Namespace:="http://xml.zentetro.com")>
Public Interface ISOAPServer
    <OperationContract> Function SendTextSMS(serialNumber As String, smsKey As String, recipient As String, textMsg As String, replyEmail As String, originator As String, msgType As Integer, ByRef msgID As String) As Integer
    <OperationContract> Function SendSMS2(serialNumber As String, smsKey As String, recipient As String, content As Byte(), extraParam As String, originator As String, replyEmail As String, schedule As String, msgType As Integer, reserved As Integer, ByRef msgID As String) As Integer
    <OperationContract> Function SendWAPSI(serialNumber As String, smsKey As String, recipient As String, url As String, content As String, replyEmail As String, ByRef msgID As String) As Integer
    <OperationContract> Function SendBinarySMS(serialNumber As String, smsKey As String, recipient As String, binaryContent As Byte(), extraParam As String, replyEmail As String, msgType As Integer, ByRef msgID As String) As Integer
    <OperationContract> Function CreateMMS(serialNumber As String, smsKey As String, ByRef transId As String) As Integer
    <OperationContract> Function AddMMSContent(serialNumber As String, smsKey As String, transId As String, content As Byte(), contentType As String, contentName As String) As Integer
    <OperationContract> Function SendMMS(serialNumber As String, smsKey As String, transId As String, recipient As String, subject As String, replyEmail As String, ByRef msgID As String) As Integer
    <OperationContract> Function GetIncomingMessage(serialNumber As String, smsKey As String, replyEmail As String, ByRef sender As String, ByRef content As String, ByRef timestamp As String, ByRef repliesLeft As String) As Integer
    <OperationContract> Function DeleteSchedule(serialNumber As String, smsKey As String, msgID As String) As Integer
    <OperationContract> Function GetMessageStatus(serialNumber As String, smsKey As String, msgID As String, ByRef status As String) As Integer
End Interface

Public Class Gateway
    Implements ISOAPServer

    ' Statuses, as BelnoRia's FormFunctions.ErrorMessage names them.
    Const Success As Integer = 0
    Const FeatureNotAvailable As Integer = 1
    Const TryLater As Integer = 2
    Const InvalidDestination As Integer = 8
    Const InvalidAccount As Integer = 10
    Const InvalidBinary As Integer = 14
    Const InvalidReplyEmail As Integer = 21
    Const UnknownTransaction As Integer = 41
    Const InvalidTransaction As Integer = 42
    Const EmptyContent As Integer = 43
    Const InvalidContent As Integer = 44
    Const InvalidSchedule As Integer = 70

    ' Message types.
    Const TwoWay As Integer = 1
    Const RemoveLogo As Integer = &HFF
    Const RingTone As Integer = &H1581
    Const OperatorLogo As Integer = &H1582
    Const Picture As Integer = &H158A

    Const TimeFormat As String = "yyyyMMdd:HH:mm:ss"
    Private Shared ReadOnly MmsContentTypes As String() = {"text/plain", "image/jpeg", "image/gif", "image/bmp", "audio/midi"}

    Private Class Message
        Public Account, Recipients, ReplyEmail, Text, Url As String
        Public Type As Integer?
        Public Content As Byte()
        Public Parts As List(Of KeyValuePair(Of String, Byte()))
        Public SendAt As Date
        Public Cancelled As Boolean
    End Class

    Private Class Transaction
        Public Account As String
        Public Parts As New List(Of KeyValuePair(Of String, Byte()))
        Public Sent As Boolean
    End Class

    Private Class Reply
        Public Account, ReplyEmail, Sender, Text As String
        Public Received As Date
    End Class

    Private ReadOnly accounts As New Dictionary(Of String, String)
    Private ReadOnly messages As New Dictionary(Of String, Message)
    Private ReadOnly transactions As New Dictionary(Of String, Transaction)
    Private ReadOnly replies As New List(Of Reply)
    Private ReadOnly gate As New Object()

    Public Sub New(configuration As IConfiguration)
        For Each account In configuration.GetSection("Accounts").GetChildren()
            accounts(account("SerialNumber")) = account("SmsKey")
        Next
    End Sub

    Public Function SendTextSMS(serialNumber As String, smsKey As String, recipient As String, textMsg As String, replyEmail As String, originator As String, msgType As Integer, ByRef msgID As String) As Integer Implements ISOAPServer.SendTextSMS
        SyncLock gate
            Dim status = CheckSend(serialNumber, smsKey, recipient, replyEmail)
            If status <> Success Then Return status
            If Not IsTextType(msgType) Then Return FeatureNotAvailable
            msgID = Store(New Message With {.Account = serialNumber, .Type = msgType, .Recipients = recipient, .ReplyEmail = replyEmail, .Text = textMsg, .SendAt = Date.UtcNow})
            Return Success
        End SyncLock
    End Function

    Public Function SendSMS2(serialNumber As String, smsKey As String, recipient As String, content As Byte(), extraParam As String, originator As String, replyEmail As String, schedule As String, msgType As Integer, reserved As Integer, ByRef msgID As String) As Integer Implements ISOAPServer.SendSMS2
        SyncLock gate
            Dim status = CheckSend(serialNumber, smsKey, recipient, replyEmail)
            If status <> Success Then Return status
            Dim message As New Message With {.Account = serialNumber, .Type = msgType, .Recipients = recipient, .ReplyEmail = replyEmail, .SendAt = Date.UtcNow}
            If IsTextType(msgType) Then
                message.Text = Encoding.ASCII.GetString(If(content, {}))
            ElseIf IsBinaryContent(msgType, content, extraParam) Then
                message.Content = content
            Else
                Return InvalidBinary
            End If
            If Not String.IsNullOrEmpty(schedule) AndAlso Not Date.TryParseExact(schedule, TimeFormat, CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal Or DateTimeStyles.AdjustToUniversal, message.SendAt) Then Return InvalidSchedule
            msgID = Store(message)
            Return Success
        End SyncLock
    End Function

    Public Function SendWAPSI(serialNumber As String, smsKey As String, recipient As String, url As String, content As String, replyEmail As String, ByRef msgID As String) As Integer Implements ISOAPServer.SendWAPSI
        SyncLock gate
            Dim status = CheckSend(serialNumber, smsKey, recipient, replyEmail)
            If status <> Success Then Return status
            msgID = Store(New Message With {.Account = serialNumber, .Recipients = recipient, .ReplyEmail = replyEmail, .Url = url, .Text = content, .SendAt = Date.UtcNow})
            Return Success
        End SyncLock
    End Function

    Public Function SendBinarySMS(serialNumber As String, smsKey As String, recipient As String, binaryContent As Byte(), extraParam As String, replyEmail As String, msgType As Integer, ByRef msgID As String) As Integer Implements ISOAPServer.SendBinarySMS
        SyncLock gate
            Dim status = CheckSend(serialNumber, smsKey, recipient, replyEmail)
            If status <> Success Then Return status
            If Not IsBinaryContent(msgType, binaryContent, extraParam) Then Return InvalidBinary
            msgID = Store(New Message With {.Account = serialNumber, .Type = msgType, .Recipients = recipient, .ReplyEmail = replyEmail, .Content = binaryContent, .SendAt = Date.UtcNow})
            Return Success
        End SyncLock
    End Function

    Public Function CreateMMS(serialNumber As String, smsKey As String, ByRef transId As String) As Integer Implements ISOAPServer.CreateMMS
        SyncLock gate
            If Not IsAccount(serialNumber, smsKey) Then Return InvalidAccount
            transId = Guid.NewGuid().ToString("N")
            transactions(transId) = New Transaction With {.Account = serialNumber}
            Return Success
        End SyncLock
    End Function

    Public Function AddMMSContent(serialNumber As String, smsKey As String, transId As String, content As Byte(), contentType As String, contentName As String) As Integer Implements ISOAPServer.AddMMSContent
        SyncLock gate
            If Not IsAccount(serialNumber, smsKey) Then Return InvalidAccount
            Dim transaction = OpenTransaction(serialNumber, transId)
            If transaction Is Nothing Then Return UnknownTransaction
            If content Is Nothing OrElse content.Length = 0 Then Return EmptyContent
            If Not MmsContentTypes.Contains(contentType) Then Return InvalidContent
            transaction.Parts.Add(New KeyValuePair(Of String, Byte())(contentType, content))
            Return Success
        End SyncLock
    End Function

    Public Function SendMMS(serialNumber As String, smsKey As String, transId As String, recipient As String, subject As String, replyEmail As String, ByRef msgID As String) As Integer Implements ISOAPServer.SendMMS
        SyncLock gate
            Dim status = CheckSend(serialNumber, smsKey, recipient, replyEmail)
            If status <> Success Then Return status
            Dim transaction = OpenTransaction(serialNumber, transId)
            If transaction Is Nothing Then Return InvalidTransaction
            If transaction.Parts.Count = 0 Then Return InvalidContent
            transaction.Sent = True
            msgID = Store(New Message With {.Account = serialNumber, .Recipients = recipient, .ReplyEmail = replyEmail, .Text = subject, .Parts = transaction.Parts, .SendAt = Date.UtcNow})
            Return Success
        End SyncLock
    End Function

    Public Function GetIncomingMessage(serialNumber As String, smsKey As String, replyEmail As String, ByRef sender As String, ByRef content As String, ByRef timestamp As String, ByRef repliesLeft As String) As Integer Implements ISOAPServer.GetIncomingMessage
        SyncLock gate
            If Not IsAccount(serialNumber, smsKey) Then Return InvalidAccount
            Dim waiting = replies.Where(Function(r) r.Account = serialNumber AndAlso r.ReplyEmail = replyEmail).ToList()
            If waiting.Count = 0 Then Return TryLater
            Dim oldest = waiting(0)
            replies.Remove(oldest)
            sender = oldest.Sender
            content = oldest.Text
            timestamp = oldest.Received.ToString(TimeFormat, CultureInfo.InvariantCulture)
            repliesLeft = (waiting.Count - 1).ToString(CultureInfo.InvariantCulture)
            Return Success
        End SyncLock
    End Function

    Public Function DeleteSchedule(serialNumber As String, smsKey As String, msgID As String) As Integer Implements ISOAPServer.DeleteSchedule
        SyncLock gate
            If Not IsAccount(serialNumber, smsKey) Then Return InvalidAccount
            Dim message = FindMessage(serialNumber, msgID)
            If message Is Nothing OrElse StatusOf(message) <> "Scheduled" Then Return FeatureNotAvailable
            message.Cancelled = True
            Return Success
        End SyncLock
    End Function

    Public Function GetMessageStatus(serialNumber As String, smsKey As String, msgID As String, ByRef status As String) As Integer Implements ISOAPServer.GetMessageStatus
        SyncLock gate
            If Not IsAccount(serialNumber, smsKey) Then Return InvalidAccount
            Dim message = FindMessage(serialNumber, msgID)
            If message Is Nothing Then Return FeatureNotAvailable
            status = StatusOf(message)
            Return Success
        End SyncLock
    End Function

    ''' <summary>
    ''' A handset's reply: queued from the message's (first) recipient to the account and reply
    ''' email that sent it. Only a two-way message takes replies.
    ''' </summary>
    Public Function QueueReply(msgID As String, text As String) As Boolean
        SyncLock gate
            Dim message As Message = Nothing
            If msgID Is Nothing OrElse Not messages.TryGetValue(msgID, message) OrElse message.Type.GetValueOrDefault(-1) <> TwoWay Then Return False
            replies.Add(New Reply With {.Account = message.Account, .ReplyEmail = message.ReplyEmail, .Sender = message.Recipients.Split(","c)(0).Trim(), .Text = text, .Received = Date.UtcNow})
            Return True
        End SyncLock
    End Function

    Private Function IsAccount(serialNumber As String, smsKey As String) As Boolean
        Dim key As String = Nothing
        Return serialNumber IsNot Nothing AndAlso accounts.TryGetValue(serialNumber, key) AndAlso key = smsKey
    End Function

    ' The checks every send makes first: account, recipient list, reply email.
    Private Function CheckSend(serialNumber As String, smsKey As String, recipient As String, replyEmail As String) As Integer
        If Not IsAccount(serialNumber, smsKey) Then Return InvalidAccount
        If recipient Is Nothing OrElse Not recipient.Split(","c).All(Function(number) Regex.IsMatch(number.Trim(), "^\+?[0-9]+$")) Then Return InvalidDestination
        If replyEmail Is Nothing OrElse Not Regex.IsMatch(replyEmail, "^[^@\s]+@[^@\s]+$") Then Return InvalidReplyEmail
        Return Success
    End Function

    Private Shared Function IsTextType(msgType As Integer) As Boolean
        Return msgType >= 0 AndAlso msgType <= 2
    End Function

    Private Shared Function IsBinaryContent(msgType As Integer, content As Byte(), extraParam As String) As Boolean
        Dim isBitmap = content IsNot Nothing AndAlso content.Length >= 2 AndAlso content(0) = AscW("B"c) AndAlso content(1) = AscW("M"c)
        Select Case msgType
            Case RemoveLogo
                Return True
            Case RingTone
                Return content IsNot Nothing AndAlso content.Length > 0
            Case OperatorLogo
                Return isBitmap AndAlso extraParam IsNot Nothing AndAlso Regex.IsMatch(extraParam, "^[0-9]{5}$")
            Case Picture
                Return isBitmap
            Case Else
                Return False
        End Select
    End Function

    Private Function Store(message As Message) As String
        Dim id = Guid.NewGuid().ToString("N")
        messages(id) = message
        Return id
    End Function

    Private Function FindMessage(serialNumber As String, msgID As String) As Message
        Dim message As Message = Nothing
        If msgID IsNot Nothing AndAlso messages.TryGetValue(msgID, message) AndAlso message.Account = serialNumber Then Return message
        Return Nothing
    End Function

    ' The account's transaction while it is still open, else Nothing.
    Private Function OpenTransaction(serialNumber As String, transId As String) As Transaction
        Dim transaction As Transaction = Nothing
        If transId IsNot Nothing AndAlso transactions.TryGetValue(transId, transaction) AndAlso transaction.Account = serialNumber AndAlso Not transaction.Sent Then Return transaction
        Return Nothing
    End Function

    Private Shared Function StatusOf(message As Message) As String
        If message.Cancelled Then Return "Cancelled"
        If message.SendAt > Date.UtcNow Then Return "Scheduled"
        Return "Sent"
    End Function

End Class
