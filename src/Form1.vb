' A Windows Forms front end that reads account, reply and recipient details from text boxes and
' passes them to SMSFunctions calls. These calls cover text, flash and replyable SMS, WAP service
' indications, binary ringtone, logo and picture messages, MMS, fetching incoming replies, status
' checks and schedule cancellation. Most handlers first call ValidateParameters, which reloads
' four shared fields from the form, then make one SMSFunctions call whose integer result is zero
' on success or is turned into text by FormFunctions.ErrorMessage. Message IDs are written to
' MsgIdTextBox, which the delete and status handlers read back. An MMS takes three calls in order:
' create a transaction ID, add content under it, then send it.
Option Explicit On 

Imports System.Text

Public Class Form1

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' These four fields are overwritten from the form on every ValidateParameters call, and each
    ''' handler reads them only after that call, so stale values are never sent.
    ''' </summary>
    Private _serialNumber As String
    Private _smsKey As String
    Private _replyEmail As String
    Private _recipient As String

    ''' <summary>
    ''' Windows Forms and the common file dialogs opened by the browse buttons need a
    ''' single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

#Region "Message Type Enumeration"
    ''' <summary>
    ''' The first three members take the implicit values 0, 1 and 2, and the rest use explicit hex
    ''' values. Handlers pass these values unchanged as the message type argument.
    ''' </summary>
    Private Enum MessageType
        Msg_SMS
        Msg_Replyable
        Msg_Flash
        Msg_RemoveOpLogo = &HFF&
        Msg_RingTone = &H1581&
        Msg_Operatorlogo = &H1582&
        Msg_Picture = &H158A&
    End Enum

#End Region

#Region "Text and Flash SMS Methods"
    'Handles the click of the Send Text/Flash SMS button
    Private Sub SendButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendButton.Click
        ' Plain SMS is the default and is kept when neither the two-way nor the flash option is
        ' checked.
        Dim nMsgType As MessageType = MessageType.Msg_SMS
        Dim nRet As Integer = 0
        Dim sMsg As String = ""
        Dim sOriginator As String = ""
        Dim sMsgId As String = ""
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()

        Try
            ' When validation fails, the handler does nothing further; neither send call is made.
            If (Me.ValidateParameters() = True) Then
                sMsg = MessageTextBox.Text.Trim()
                sOriginator = OriginatorTextBox.Text.Trim()

                ' The originator is not available when subscribing to 2-way SMS
                If (TwoWayRadioBtn.Checked = False And sOriginator = "") Then
                    ' An originator is required only when two-way is off. With two-way on, an
                    ' empty originator is accepted and passed through as "".
                    MessageBox.Show("Please enter the originator before continuing.", "Invalid Information")
                ElseIf (sMsg = "") Then
                    MessageBox.Show("Please enter a message to send to recipient mobile.", "Invalid Information")
                Else
                    ' get message type and send sms using appropratite function
                    If (TwoWayRadioBtn.Checked = True) Then
                        ' Two-way is tested before flash, so it wins if both report checked.
                        nMsgType = MessageType.Msg_Replyable
                    ElseIf (FlashRadioBtn.Checked = True) Then
                        nMsgType = MessageType.Msg_Flash
                    End If

                    ' The checkbox chooses the API. SendTextSMS takes the text as a string, while
                    ' SendSMS2 takes raw bytes plus an optional schedule.
                    If (SMS2CheckBox.Checked = False) Then
                        nRet = brickSMS.SendTextSMS(_serialNumber, _smsKey, _recipient, sMsg, _replyEmail, sOriginator, _
                                                        nMsgType, sMsgId)
                    Else
                        Dim btContent() As Byte
                        ' ASCII encoding replaces any character outside 0–127 with '?', so
                        ' accented text arrives altered through this path.
                        btContent = Encoding.ASCII.GetBytes(sMsg)

                        Dim sDate As String = ScheduleTextBox.Text.Trim()
                        ' The box's hint text counts as "no schedule". If the user leaves
                        ' "YYYYMMDD:HH:MM:SS" untouched, an empty date is sent. Any other text is
                        ' passed as typed.
                        If (sDate = "YYYYMMDD:HH:MM:SS") Then
                            sDate = ""
                        End If

                        ' Here the sixth argument is "" and the originator goes seventh. The
                        ' binary handler fills the sixth slot with the logo or picture text and
                        ' leaves the seventh empty.
                        nRet = brickSMS.SendSMS2(_serialNumber, _smsKey, _recipient, btContent, _replyEmail, "", sOriginator, sDate, nMsgType, sMsgId)
                    End If

                    ' get message id or error message 
                    MsgIdTextBox.Text = sMsgId

                    ' get message id or error message 
                    If (nRet = 0) Then
                        ' The message ID has already been written to MsgIdTextBox before this
                        ' check, so whatever sMsgId holds is shown even when the call failed.
                        MessageBox.Show("Message Successfully Sent.")
                    Else
                        ' Nonzero codes are turned into readable text by FormFunctions rather than
                        ' shown as numbers.
                        MessageBox.Show(brickFunc.ErrorMessage(nRet))
                    End If
                End If
            End If
        Catch brickException As Exception
            ' Exceptions from validation, encoding or the send call all end here and are shown to
            ' the user; the form stays open.
            ProcessException(brickException)
        Finally

        End Try
    End Sub

    'Each schedule box can be typed in while its Use SendSMS2 box is checked
    Private Sub SMS2CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMS2CheckBox.CheckedChanged, SendSMS2CheckBox.CheckedChanged
        ' One handler serves both checkboxes and sets both boxes every time, so each schedule box
        ' follows its own checkbox no matter which one raised the event.
        ScheduleTextBox.Enabled = SMS2CheckBox.Checked
        ScheduleUTCTextBox.Enabled = SendSMS2CheckBox.Checked
    End Sub
#End Region

#Region " WAPSI Methods"
    'Handles click of Send WAPSI button
    Private Sub SendWapsiBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendWapsiBtn.Click
        ' sMsgId is passed uninitialised and is read after the call, so its value comes from
        ' SendWAPSI.
        Dim sMsgId As String
        Dim sMsg As String
        Dim nRet As Integer
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()

        Try
            If (Me.ValidateParameters() = True) Then
                Dim sUrl As String = UrlTextBox.Text.Trim()
                sMsg = ContentTextBox.Text.Trim()

                ' Only the URL is required; empty content text is still sent.
                If (sUrl = "") Then
                    MessageBox.Show("Please enter URL.")
                Else
                    ' The URL and the optional content text are sent to the recipient loaded by
                    ' ValidateParameters.
                    nRet = brickSMS.SendWAPSI(_serialNumber, _smsKey, _recipient, sUrl, sMsg, _replyEmail, sMsgId)
                    ' The ID is shown before the result is checked, as in the text SMS handler.
                    MsgIdTextBox.Text = sMsgId

                    ' get message id or error message 
                    If (nRet = 0) Then
                        MessageBox.Show("Service indication successfully sent.")
                    Else
                        MessageBox.Show(brickFunc.ErrorMessage(nRet))
                    End If
                End If
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        Finally

        End Try
    End Sub

#End Region

#Region " Reply SMS Methods"
    'Handles the click of the Get message button
    Private Sub getNextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles getNextButton.Click
        Dim sMsg As String
        Dim sTimeStamp As String
        Dim sMsgsLeft As String
        Dim sSender As String
        Dim nRet As Integer
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()

        Try
            If (Me.ValidateParameters() = True) Then

                ' Replies are fetched by the reply email address, not by recipient, and one
                ' sender, text and timestamp come back per click. sMsgsLeft reports what remains,
                ' so the user clicks again until it runs out.
                nRet = brickSMS.GetIncomingMessages(_serialNumber, _smsKey, _replyEmail, sSender, sMsg, sTimeStamp, sMsgsLeft)

                If (nRet <> 0) Then
                    MessageBox.Show(brickFunc.ErrorMessage(nRet))
                Else
                    ' The success text assumes exactly one message was returned whenever the code
                    ' is zero.
                    MessageBox.Show("1 incoming message received")

                    'Add message to form
                    MsgsLeftTextBox.Text = sMsgsLeft
                    SenderTextBox.Text = sSender
                    TimeStampTextBox.Text = sTimeStamp
                    MsgTextBox.Text = sMsg
                End If
            End If
        Catch brickException As Exception
            ' Exceptions are displayed and the reply fields keep their previous values.
            ProcessException(brickException)
        Finally

        End Try

    End Sub

#End Region

#Region " Binary SMS Methods"
    'Handles the clicking of the brows button
    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        ' Only the path is stored here; the file is read later when Send Binary is clicked.
        Dim fdFileDialog As FileDialog
        Dim result As DialogResult

        Try
            'Initilise ans display the file dialogue
            fdFileDialog = New OpenFileDialog
            ' The filter limits choice to .bmp files, the format this tab reads for logos and
            ' pictures.
            fdFileDialog.Filter = "bitmap files (*.bmp)|*.bmp"
            result = fdFileDialog.ShowDialog()

            'Handle the result returned back from the Dialogue box
            If result = DialogResult.OK Then
                'Get the selected file
                BinaryFileTextBox.Text = fdFileDialog.FileName
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        End Try
    End Sub
    'Handle the click of the Send Binary Button
    Private Sub SendBinaryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendBinaryButton.Click
        ' blnPassed begins True and each failed check sets it False. Nothing sets it back to True,
        ' so one failure blocks the send.
        Dim blnPassed As Boolean
        Dim btContent As Byte()
        Dim sRingToneOLogo As String
        Dim sSelectedFile As String
        Dim nSMSType As Integer
        Dim sMCC As String
        Dim sMNC As String
        Dim sMsgId As String
        Dim nRet As Integer
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()

        Try
            blnPassed = True
            sMCC = MCCTextBox.Text.Trim()
            sMNC = MNCTextBox.Text.Trim()

            'If we want to send a logo or ringtone...
            If RemoveRadioButton.Checked = False Then
                'Set the message type...
                If MonoRadioButton.Checked = True Then
                    ' A ringtone leaves sRingToneOLogo as Nothing, and that Nothing is passed as
                    ' the logo/picture argument.
                    nSMSType = MessageType.Msg_RingTone
                ElseIf OperatorRadioButton.Checked = True Then
                    nSMSType = MessageType.Msg_Operatorlogo
                    'Ensure operator code is of length 5
                    If sMCC.Length <> 3 Then
                        ' An operator logo needs a 3-character MCC and a 2-character MNC. For
                        ' example, "123" and "45" are joined to "12345". Only lengths are checked;
                        ' the characters themselves are not.
                        blnPassed = False
                        MessageBox.Show("Invalid MCC")
                    ElseIf sMNC.Length <> 2 Then
                        blnPassed = False
                        MessageBox.Show("Invalid MNC")
                    Else 'Concatentate the mcc and mnc
                        sRingToneOLogo = sMCC & sMNC
                    End If
                ElseIf PictureRadioButton.Checked = True Then
                    ' A picture message puts the picture text in the same argument slot that
                    ' operator logos use for the operator code.
                    nSMSType = MessageType.Msg_Picture
                    sRingToneOLogo = PictureTextBox.Text
                End If
                'Get the binary file for uploading to the server
                sSelectedFile = BinaryFileTextBox.Text.Trim()
                ' An empty path is caught before any read is attempted, which keeps ReadBinaryFile
                ' from being called with "".
                If (sSelectedFile = "") Then
                    blnPassed = False
                    MessageBox.Show("Please enter a valid file path.")
                End If
                'Read the binary file data
                If (blnPassed = True) Then
                    ' The file is read only if earlier checks passed. Its Boolean result becomes
                    ' the send gate, and the bytes sent are whatever this call leaves in
                    ' btContent.
                    blnPassed = brickFunc.ReadBinaryFile(sSelectedFile, btContent)
                End If
            Else
                ' Removing a logo needs no file, MCC or MNC, so btContent and sRingToneOLogo stay
                ' Nothing and are sent that way.
                nSMSType = MessageType.Msg_RemoveOpLogo
            End If

            'Send the message if all relevant data collected
            If blnPassed = True Then

                ' Local checks run first, so file and operator code errors appear before
                ' credential validation is tried.
                If (Me.ValidateParameters() = True) Then

                    ' This is the binary tab's own SendSMS2 checkbox, separate from SMS2CheckBox
                    ' on the text tab, and it pairs with ScheduleUTCTextBox.
                    If (Me.SendSMS2CheckBox.Checked = False) Then
                        nRet = brickSMS.SendBinarySMS(_serialNumber, _smsKey, _recipient, btContent, sRingToneOLogo, _
                                                                            _replyEmail, nSMSType, sMsgId)
                    Else

                        ' This schedule box is read without Trim, so only the exact untouched hint
                        ' text is turned into "no schedule".
                        Dim sDate As String = ScheduleUTCTextBox.Text

                        If (sDate = "YYYYMMDD:HH:MM:SS") Then
                            sDate = ""
                        End If

                        ' The logo/operator text goes in the sixth slot and the originator slot is
                        ' empty, the reverse of the text SMS call.
                        nRet = brickSMS.SendSMS2(_serialNumber, _smsKey, _recipient, btContent, _replyEmail, _
                                                             sRingToneOLogo, "", sDate, nSMSType, sMsgId)
                    End If
                    MsgIdTextBox.Text = sMsgId

                    If (nRet = 0) Then
                        MessageBox.Show("Binary SMS successfully sent.")
                    Else
                        MessageBox.Show(brickFunc.ErrorMessage(nRet))
                    End If
                End If
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        Finally

        End Try
    End Sub
#End Region

#Region " MMS Methods"
    'Handles the browse button click
    Private Sub MMSBrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MMSBrowseButton.Click
        Dim fdFileDialog As FileDialog
        Dim result As DialogResult

        Try
            'Initiliase and display the file dialogue
            fdFileDialog = New OpenFileDialog
            ' Any file type can be picked; the MIME type comes from the radio buttons, not from
            ' the file extension.
            fdFileDialog.Filter = "all files (*.*)|*.*"
            result = fdFileDialog.ShowDialog()
            'Handle the result of the file dialogue
            If result = DialogResult.OK Then
                'Get the selected file
                fPathTextBox.Text = fdFileDialog.FileName
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        End Try
    End Sub
    'Handles the click of the Create MMS Button
    Private Sub CreateMMSButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateMMSButton.Click
        Dim nRet As Integer
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()

        Try
            If (Me.ValidateParameters() = True) Then

                Dim sTransId As String = TransIdTextBox.Text.Trim()
                ' The transaction ID from the box is passed in and read back after the call.
                nRet = brickSMS.CreateMMS(_serialNumber, _smsKey, sTransId)

                If (nRet = 0) Then
                    ' On success the ID is written back to the box, so the later Add Content and
                    ' Send MMS handlers use the same transaction.
                    TransIdTextBox.Text = sTransId
                    MessageBox.Show("Binary SMS successfully sent.")
                Else
                    MessageBox.Show(brickFunc.ErrorMessage(nRet))
                End If
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one part to the MMS named by the transaction ID; call it once per part between Create
    ''' and Send.
    ''' </summary>
    Private Sub AddContentButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddContentButton.Click
        Dim btContent As Byte()
        Dim sType As String
        Dim sFile As String
        Dim blnContinue As Boolean
        Dim nRet As Integer
        Dim sTextData As String
        Dim subCharArray() As Char
        Dim nArrayIterator As Integer
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()

        Try
            'Set boolean to determine if any errors, if so don't proceed to send data to service

            blnContinue = True

            ' Validation here also requires a recipient, although AddMMSContent does not take one.
            If (Me.ValidateParameters() = True) Then

                Dim sTransId As String = TransIdTextBox.Text.Trim()
                sTextData = MMSTxtTextBox.Text.Trim()

                If (sTransId = "") Then
                    MessageBox.Show("Please enter a value for the transaction identifier")
                Else
                    'If we have text as content
                    If TextRadioButton.Checked Then
                        sType = "text/plain"
                        'Check that some text has been added to the text box
                        If (sTextData = "") Then
                            blnContinue = False
                            MessageBox.Show("Please enter some text.")
                        Else
                            'Convert the characters in the string to the relevant bytes by casting to a byte
                            subCharArray = sTextData.ToCharArray()
                            ' The array is sized to the text length. The text is known to be
                            ' non-empty here, so Length - 1 is at least 0.
                            ReDim btContent(sTextData.Length - 1)
                            For nArrayIterator = 0 To sTextData.Length - 1 Step 1
                                ' Each character becomes one byte by its code. For example, "Hi"
                                ' becomes 72 and 105. A character above 255 makes Convert.ToByte
                                ' throw OverflowException, which ends in ProcessException with
                                ' nothing sent.
                                btContent(nArrayIterator) = Convert.ToByte(subCharArray(nArrayIterator))
                            Next
                        End If
                    Else
                        'Get the file path of the content to be added to the prepared MMS
                        sFile = fPathTextBox.Text.Trim()
                        'Get the MIME type
                        If GifRadioButton.Checked Then
                            sType = "image/gif"
                        ElseIf BmpRadioButton.Checked Then
                            sType = "image/bmp"
                        ElseIf MidiRadioButton.Checked Then
                            sType = "audio/midi"
                        Else
                            ' JPEG is the fallback when GIF, BMP and MIDI are all unchecked.
                            sType = "image/jpeg"
                        End If
                        'Read the picture data from the user selected file
                        blnContinue = brickFunc.ReadBinaryFile(sFile, btContent)
                    End If
                    ' blnContinue is False after empty text or a failed file read, and either one
                    ' stops the upload.
                    If (blnContinue = True) Then
                        nRet = brickSMS.AddMMSContent(_serialNumber, _smsKey, sTransId, btContent, sType)

                        If (nRet = 0) Then
                            MessageBox.Show("MMS content successfully added.")
                        Else
                            MessageBox.Show(brickFunc.ErrorMessage(nRet))
                        End If
                    End If
                End If
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the MMS built up under the transaction ID to the recipient; call it after content has
    ''' been added.
    ''' </summary>
    Private Sub SendMMSButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendMMSButton.Click
        Dim nRet As Integer
        Dim sMsgId As String
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()

        Try
            Dim sSubject As String = MMSSubjectTextBox.Text.Trim()
            Dim sTransId As String = TransIdTextBox.Text.Trim()

            If (Me.ValidateParameters() = True) Then

                ' Without a transaction ID no MMS can be referenced, so the call is skipped.
                If (sTransId = "") Then
                    MessageBox.Show("Please enter a transaction identifier")
                Else
                    ' The subject is trimmed and may be empty; it is passed as is.
                    nRet = brickSMS.SendMMS(_serialNumber, _smsKey, sTransId, sSubject, _recipient, _replyEmail, sMsgId)

                    If (nRet = 0) Then
                        MessageBox.Show("MMS content successfully added.")
                    Else
                        MessageBox.Show(brickFunc.ErrorMessage(nRet))
                    End If

                    ' The ID is written after the result box closes, so it is filled in for delete
                    ' or status checks later.
                    MsgIdTextBox.Text = sMsgId
                End If
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        End Try
    End Sub
#End Region

#Region " Schedule Cancellation Button Click Methods"
    'Cancel a scheduled message using the message id returned when it was originally scheduled
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        ' Both cancel buttons share DeleteMessage, which reads the ID from MsgIdTextBox. By
        ' default this is the ID of the last message sent.
        DeleteMessage()
    End Sub

    'Cancel a scheduled message using the message id returned when it was originally scheduled
    Private Sub DeleteBinaryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBinaryButton.Click
        DeleteMessage()
    End Sub

    'Handles the deletion of messages either SMS, MMS, Binary etc
    Private Sub DeleteMessage()
        Dim sMsgId As String
        Dim nRet As Integer
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()
        Try
            If (Me.ValidateParameters() = True) Then

                sMsgId = MsgIdTextBox.Text.Trim()
                ' Cancellation is by message ID alone, using the validated serial number and key.
                nRet = brickSMS.DeleteSchedule(_serialNumber, _smsKey, sMsgId)

                If (nRet = 0) Then
                    MessageBox.Show("Successfully deleted schedule")
                Else
                    MessageBox.Show(brickFunc.ErrorMessage(nRet))
                End If
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        Finally

        End Try
    End Sub

    'Shows the status of the message in the Message ID box
    Private Sub CheckButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckButton.Click
        Dim sStatus As String
        Dim nRet As Integer
        Dim brickFunc As New FormFunctions()
        Dim brickSMS As New SMSFunctions()
        Try
            If (Me.ValidateParameters() = True) Then

                ' The status is looked up for the ID currently in MsgIdTextBox. On failure the
                ' status box keeps its old text.
                nRet = brickSMS.GetMessageStatus(_serialNumber, _smsKey, MsgIdTextBox.Text.Trim(), sStatus)

                If (nRet = 0) Then
                    MsgStatusTextBox.Text = sStatus
                Else
                    MessageBox.Show(brickFunc.ErrorMessage(nRet))
                End If
            End If
        Catch brickException As Exception
            ProcessException(brickException)
        End Try
    End Sub

#End Region

#Region " Utility Methods"
    ''' <summary>
    ''' Reloads the shared fields from the form and delegates the checks to FormFunctions. If an
    ''' exception occurs, the function reaches its end without Return and yields False, so callers
    ''' skip their work.
    ''' </summary>
    Private Function ValidateParameters() As Boolean
        Dim brickFunc As New FormFunctions()

        Try
            ' Trimmed values are stored so that surrounding spaces typed in the boxes never reach
            ' the service.
            _serialNumber = SerialNoTextBox.Text.Trim()
            _smsKey = SmsKeyTextBox.Text.Trim()
            _replyEmail = ReplyEmlTextBox.Text.Trim()
            _recipient = RecipientsTextBox.Text.Trim()

            Return brickFunc.ValidateParameters(_serialNumber, _smsKey, _replyEmail, _recipient)
        Catch brickException As Exception
            ProcessException(brickException)
        End Try
    End Function

    ' handle exceptions occured in various event of the program
    Private Sub ProcessException(ByVal ex As Exception)
        ' Walks the InnerException chain and appends each message on a new line. For example, an
        ' outer "A" wrapping an inner "B" is shown as "A", then "B" below it.
        Dim sMsg As String = ex.Message

        While (Not (ex.InnerException Is Nothing))
            ex = ex.InnerException
            sMsg = sMsg + (vbCrLf + ex.Message)
        End While

        MessageBox.Show(sMsg)
    End Sub
#End Region

End Class
