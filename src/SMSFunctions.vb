' Wraps a generated SOAP client proxy to send SMS, WAP push, binary and MMS messages, read
' incoming messages, and check or cancel sent ones. The constructor builds one proxy, held in a
' field that every method shares. Each method forwards its arguments to the matching proxy call,
' returns the proxy's Integer result and passes outputs back through ByRef parameters. Any failure
' is rethrown as a new Exception with a fixed message, and the original is kept as InnerException.
' An MMS takes three calls: CreateMMS fills a transId, which AddMMSContent and SendMMS then take.
Option Strict Off

Imports System.Runtime.InteropServices.Marshal

Public Class SMSFunctions
    ''' <summary>
    ''' Created once per instance and shared by every call, so it lives until Dispose is called
    ''' explicitly.
    ''' </summary>
    Private SoapServer As com.zentetro.xml.ISOAPServerservice

    Sub New()
        Me.SoapServer = New com.zentetro.xml.ISOAPServerservice
    End Sub

    Public Function SendTextSMS(ByVal serialNumber As String, ByVal smsKey As String, ByVal recipient As String, ByVal textMsg As String, ByVal replyemail As String, ByVal originator As String, ByVal msgtype As Integer, ByRef msgID As String) As Integer
        Try
            Return SoapServer.SendTextSMS(serialNumber, smsKey, recipient, textMsg, replyemail, originator, msgtype, msgID)
        Catch ex As Exception
            Throw New Exception("Unable to send Text message.", ex)
        End Try
    End Function

    Public Function SendSMS2(ByVal serialNumber As String, ByVal smsKey As String, ByVal recipient As String, ByVal content As Byte(), ByVal replyEmail As String, ByVal extraParam As String, ByVal originator As String, ByVal schedule As String, ByVal msgtype As Integer, ByRef msgID As String) As Integer
        Try
            ' The proxy takes extraParam before originator and replyEmail, unlike this method's
            ' parameter order, and a fixed 0 fills an extra argument; arguments match by position,
            ' so any edit here must keep this mapping.
            Return SoapServer.SendSMS2(serialNumber, smsKey, recipient, content, extraParam, originator, replyEmail, schedule, msgtype, 0, msgID)
        Catch ex As Exception
            Throw New Exception("Unable to send SMS2 message.", ex)
        End Try
    End Function

    Public Function SendWAPSI(ByVal serialnumber As String, ByVal smskey As String, ByVal recipient As String, ByVal url As String, ByVal content As String, ByVal replyEmail As String, ByRef msgID As String) As Integer
        Try
            Return SoapServer.SendWAPSI(serialnumber, smskey, recipient, url, content, replyEmail, msgID)
        Catch ex As Exception
            Throw New Exception("Unable to send WAPSI message.", ex)
        End Try
    End Function

    Public Function SendBinarySMS(ByVal serialnumber As String, ByVal smskey As String, ByVal recipient As String, ByVal binaryContent As Byte(), ByVal extraparam As String, ByVal replyEmail As String, ByVal msgType As Integer, ByRef msgID As String) As Integer
        Try
            Return Me.SoapServer.SendBinarySMS(serialnumber, smskey, recipient, binaryContent, extraparam, replyEmail, msgType, msgID)
        Catch ex As Exception
            Throw New Exception("Unable to send Binary message.", ex)
        End Try
    End Function

    Public Function CreateMMS(ByVal serialnumber As String, ByVal smskey As String, ByRef transId As String) As Integer
        Try
            Return SoapServer.CreateMMS(serialnumber, smskey, transId)
        Catch ex As Exception
            Throw New Exception("Unable to create MMS message", ex)
        End Try
    End Function

    Public Function AddMMSContent(ByVal serialNumber As String, ByVal smsKey As String, ByVal transId As String, ByVal content As Byte(), ByVal contentType As String) As Integer
        Try
            ' The proxy's sixth argument is always passed as an empty string.
            Return SoapServer.AddMMSContent(serialNumber, smsKey, transId, content, contentType, "")
        Catch ex As Exception
            Throw New Exception("Unable to add MMS content", ex)
        End Try
    End Function

    Public Function SendMMS(ByVal serialNumber As String, ByVal smsKey As String, ByVal transId As String, ByVal subject As String, ByVal recipient As String, ByVal replyEmail As String, ByRef msgID As String) As Integer
        Try
            ' Recipient and subject go to the proxy in the opposite order from this method's
            ' signature, so the mapping is by position.
            Return SoapServer.SendMMS(serialNumber, smsKey, transId, recipient, subject, replyEmail, msgID)
        Catch ex As Exception
            Throw New Exception("Unable to send MMS message", ex)
        End Try
    End Function

    Public Function GetIncomingMessages(ByVal serialNumber As String, ByVal smsKey As String, ByVal replyEmail As String, ByRef sender As String, ByRef content As String, ByRef timestamp As String, ByRef repliesleft As String) As Integer
        Try
            ' One call to the proxy's GetIncomingMessage fills all four ByRef strings.
            Return SoapServer.GetIncomingMessage(serialNumber, smsKey, replyEmail, sender, content, timestamp, repliesleft)
        Catch ex As Exception
            Throw New Exception("Unable to get incoming messages.", ex)
        End Try
    End Function

    Public Function DeleteSchedule(ByVal serialNumber As String, ByVal smsKey As String, ByVal msgID As String) As Integer
        Try
            Return SoapServer.DeleteSchedule(serialNumber, smsKey, msgID)
        Catch ex As Exception
            Throw New Exception("Unable to delete schedule.", ex)
        End Try
    End Function

    ''' <summary>
    ''' The status comes back as text: Scheduled, Sent or Cancelled.
    ''' </summary>
    Public Function GetMessageStatus(ByVal serialNumber As String, ByVal smsKey As String, ByVal msgID As String, ByRef status As String) As Integer
        Try
            Return SoapServer.GetMessageStatus(serialNumber, smsKey, msgID, status)
        Catch ex As Exception
            Throw New Exception("Unable to get message status.", ex)
        End Try
    End Function

    Public Sub Dispose()
        ' The class does not implement IDisposable, so a Using block will not call this. Afterward
        ' the field still refers to the released proxy, because DisposeObject clears only its own
        ' parameter.
        DisposeObject(SoapServer)
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object, and Nothing on every path. A Nothing
    ''' argument returns at once. A managed object, such as the SOAP proxy, is disposed. Otherwise
    ''' ReleaseComObject is called until the returned count reaches zero.
    ''' </summary>
    Function DisposeObject(ByVal obj As Object)
        ' Option Strict Off is what lets this function compile without an As clause.
        Try
            If obj Is Nothing Then Return Nothing
            If Not IsComObject(obj) Then
                ' A non-COM object that lacks IDisposable makes this cast throw, and the Catch
                ' below wraps that error.
                CType(obj, IDisposable).Dispose()
                Return Nothing
            End If
            Dim refCount As Integer
            ' ReleaseComObject returns the remaining reference count. With a starting count of 3,
            ' the calls return 2, 1 and 0, so three calls release the object fully.
            refCount = ReleaseComObject(obj)
            Do While refCount > 0
                refCount = ReleaseComObject(obj)
            Loop
        Catch ex As Exception
            Throw New Exception("OutlookUI.DisposeObject", ex)
        Finally
            obj = Nothing
        End Try
    End Function

End Class
