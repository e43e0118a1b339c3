Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents OperatorRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MCCLabel As System.Windows.Forms.Label
    Friend WithEvents MNCLabel As System.Windows.Forms.Label
    Friend WithEvents MCCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MNCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RemoveRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents DeleteBinaryButton As System.Windows.Forms.Button
    Friend WithEvents SendBinaryButton As System.Windows.Forms.Button
    Friend WithEvents ScheduleUTCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MonoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ScheduleUTCLabel As System.Windows.Forms.Label
    Friend WithEvents PictureTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SendSMS2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SMSTypeLabel As System.Windows.Forms.Label
    Friend WithEvents TransIdLabel As System.Windows.Forms.Label
    Friend WithEvents fPathLabel As System.Windows.Forms.Label
    Friend WithEvents SubjectLabel As System.Windows.Forms.Label
    Friend WithEvents ContentMMSLabel As System.Windows.Forms.Label
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents TransIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents fPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MMSSubjectTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BinaryFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MMSTxtTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JpegRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GifRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BmpRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TextRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MMSBrowseButton As System.Windows.Forms.Button
    Friend WithEvents CreateMMSButton As System.Windows.Forms.Button
    Friend WithEvents getNextButton As System.Windows.Forms.Button
    Friend WithEvents AddContentButton As System.Windows.Forms.Button
    Friend WithEvents SendMMSButton As System.Windows.Forms.Button
    Friend WithEvents MidiRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SenderLabel As System.Windows.Forms.Label
    Friend WithEvents MsgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TimeStampTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SenderTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MsgsLeftTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TimestampLabel As System.Windows.Forms.Label
    Friend WithEvents ContLabel As System.Windows.Forms.Label
    Friend WithEvents MsgLeftLabel As System.Windows.Forms.Label
    Friend WithEvents SerialLabel As System.Windows.Forms.Label
    Friend WithEvents KeyLabel As System.Windows.Forms.Label
    Friend WithEvents ReplyLabel As System.Windows.Forms.Label
    Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RecipientsLabel As System.Windows.Forms.Label
    Friend WithEvents SMSTabBox As System.Windows.Forms.TabControl
    Friend WithEvents TextSMSPage As System.Windows.Forms.TabPage
    Friend WithEvents BinarySMSPage As System.Windows.Forms.TabPage
    Friend WithEvents ContentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MMSPage As System.Windows.Forms.TabPage
    Friend WithEvents WAPSIPage As System.Windows.Forms.TabPage
    Friend WithEvents ReplySMSPage As System.Windows.Forms.TabPage
    Friend WithEvents SendWapsiBtn As System.Windows.Forms.Button
    Friend WithEvents IdLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents CheckButton As System.Windows.Forms.Button
    Friend WithEvents ContentLabel As System.Windows.Forms.Label
    Friend WithEvents SerialNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SmsKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReplyEmlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RecipientsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UrlLabel As System.Windows.Forms.Label
    Friend WithEvents MsgIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MsgStatusTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OriginatorLabel As System.Windows.Forms.Label
    Friend WithEvents SMS2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BodyLabel As System.Windows.Forms.Label
    Friend WithEvents OriginatorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MessageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents OneWayRadioBtn As System.Windows.Forms.RadioButton
    Friend WithEvents TwoWayRadioBtn As System.Windows.Forms.RadioButton
    Friend WithEvents FlashRadioBtn As System.Windows.Forms.RadioButton
    Friend WithEvents SendButton As System.Windows.Forms.Button
    Friend WithEvents ScheduleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SerialLabel = New System.Windows.Forms.Label
        Me.KeyLabel = New System.Windows.Forms.Label
        Me.ReplyLabel = New System.Windows.Forms.Label
        Me.RecipientsLabel = New System.Windows.Forms.Label
        Me.SMSTabBox = New System.Windows.Forms.TabControl
        Me.TextSMSPage = New System.Windows.Forms.TabPage
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.SendButton = New System.Windows.Forms.Button
        Me.ScheduleTextBox = New System.Windows.Forms.TextBox
        Me.SMS2CheckBox = New System.Windows.Forms.CheckBox
        Me.MessageTextBox = New System.Windows.Forms.TextBox
        Me.OriginatorTextBox = New System.Windows.Forms.TextBox
        Me.BodyLabel = New System.Windows.Forms.Label
        Me.OriginatorLabel = New System.Windows.Forms.Label
        Me.FlashRadioBtn = New System.Windows.Forms.RadioButton
        Me.TwoWayRadioBtn = New System.Windows.Forms.RadioButton
        Me.OneWayRadioBtn = New System.Windows.Forms.RadioButton
        Me.TypeLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BinarySMSPage = New System.Windows.Forms.TabPage
        Me.PictureTextBox = New System.Windows.Forms.TextBox
        Me.DeleteBinaryButton = New System.Windows.Forms.Button
        Me.SendBinaryButton = New System.Windows.Forms.Button
        Me.ScheduleUTCTextBox = New System.Windows.Forms.TextBox
        Me.SendSMS2CheckBox = New System.Windows.Forms.CheckBox
        Me.ScheduleUTCLabel = New System.Windows.Forms.Label
        Me.MNCTextBox = New System.Windows.Forms.TextBox
        Me.MCCTextBox = New System.Windows.Forms.TextBox
        Me.MNCLabel = New System.Windows.Forms.Label
        Me.MCCLabel = New System.Windows.Forms.Label
        Me.PictureRadioButton = New System.Windows.Forms.RadioButton
        Me.OperatorRadioButton = New System.Windows.Forms.RadioButton
        Me.RemoveRadioButton = New System.Windows.Forms.RadioButton
        Me.MonoRadioButton = New System.Windows.Forms.RadioButton
        Me.SMSTypeLabel = New System.Windows.Forms.Label
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.BinaryFileTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.MMSPage = New System.Windows.Forms.TabPage
        Me.SendMMSButton = New System.Windows.Forms.Button
        Me.AddContentButton = New System.Windows.Forms.Button
        Me.CreateMMSButton = New System.Windows.Forms.Button
        Me.MMSBrowseButton = New System.Windows.Forms.Button
        Me.BmpRadioButton = New System.Windows.Forms.RadioButton
        Me.GifRadioButton = New System.Windows.Forms.RadioButton
        Me.JpegRadioButton = New System.Windows.Forms.RadioButton
        Me.MMSTxtTextBox = New System.Windows.Forms.TextBox
        Me.MMSSubjectTextBox = New System.Windows.Forms.TextBox
        Me.fPathTextBox = New System.Windows.Forms.TextBox
        Me.TransIdTextBox = New System.Windows.Forms.TextBox
        Me.ContentMMSLabel = New System.Windows.Forms.Label
        Me.SubjectLabel = New System.Windows.Forms.Label
        Me.fPathLabel = New System.Windows.Forms.Label
        Me.TransIdLabel = New System.Windows.Forms.Label
        Me.TextRadioButton = New System.Windows.Forms.RadioButton
        Me.WAPSIPage = New System.Windows.Forms.TabPage
        Me.UrlTextBox = New System.Windows.Forms.TextBox
        Me.ContentTextBox = New System.Windows.Forms.TextBox
        Me.SendWapsiBtn = New System.Windows.Forms.Button
        Me.ContentLabel = New System.Windows.Forms.Label
        Me.UrlLabel = New System.Windows.Forms.Label
        Me.ReplySMSPage = New System.Windows.Forms.TabPage
        Me.getNextButton = New System.Windows.Forms.Button
        Me.MsgTextBox = New System.Windows.Forms.TextBox
        Me.TimeStampTextBox = New System.Windows.Forms.TextBox
        Me.SenderTextBox = New System.Windows.Forms.TextBox
        Me.MsgsLeftTextBox = New System.Windows.Forms.TextBox
        Me.ContLabel = New System.Windows.Forms.Label
        Me.TimestampLabel = New System.Windows.Forms.Label
        Me.SenderLabel = New System.Windows.Forms.Label
        Me.MsgLeftLabel = New System.Windows.Forms.Label
        Me.IdLabel = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.CheckButton = New System.Windows.Forms.Button
        Me.SerialNoTextBox = New System.Windows.Forms.TextBox
        Me.SmsKeyTextBox = New System.Windows.Forms.TextBox
        Me.ReplyEmlTextBox = New System.Windows.Forms.TextBox
        Me.RecipientsTextBox = New System.Windows.Forms.TextBox
        Me.MsgIdTextBox = New System.Windows.Forms.TextBox
        Me.MsgStatusTextBox = New System.Windows.Forms.TextBox
        Me.MidiRadioButton = New System.Windows.Forms.RadioButton
        Me.SMSTabBox.SuspendLayout()
        Me.TextSMSPage.SuspendLayout()
        Me.BinarySMSPage.SuspendLayout()
        Me.MMSPage.SuspendLayout()
        Me.WAPSIPage.SuspendLayout()
        Me.ReplySMSPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialLabel
        '
        Me.SerialLabel.Location = New System.Drawing.Point(16, 16)
        Me.SerialLabel.Name = "SerialLabel"
        Me.SerialLabel.TabIndex = 0
        Me.SerialLabel.Text = "Serial Number:"
        '
        'KeyLabel
        '
        Me.KeyLabel.Location = New System.Drawing.Point(16, 40)
        Me.KeyLabel.Name = "KeyLabel"
        Me.KeyLabel.TabIndex = 1
        Me.KeyLabel.Text = "SMS Key:"
        '
        'ReplyLabel
        '
        Me.ReplyLabel.Location = New System.Drawing.Point(16, 64)
        Me.ReplyLabel.Name = "ReplyLabel"
        Me.ReplyLabel.TabIndex = 2
        Me.ReplyLabel.Text = "Reply Email:"
        '
        'RecipientsLabel
        '
        Me.RecipientsLabel.Location = New System.Drawing.Point(16, 88)
        Me.RecipientsLabel.Name = "RecipientsLabel"
        Me.RecipientsLabel.TabIndex = 3
        Me.RecipientsLabel.Text = "Recipients:"
        '
        'SMSTabBox
        '
        Me.SMSTabBox.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextSMSPage, Me.BinarySMSPage, Me.MMSPage, Me.WAPSIPage, Me.ReplySMSPage})
        Me.SMSTabBox.Location = New System.Drawing.Point(8, 128)
        Me.SMSTabBox.Name = "SMSTabBox"
        Me.SMSTabBox.SelectedIndex = 0
        Me.SMSTabBox.Size = New System.Drawing.Size(368, 256)
        Me.SMSTabBox.TabIndex = 4
        '
        'TextSMSPage
        '
        Me.TextSMSPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.DeleteButton, Me.SendButton, Me.ScheduleTextBox, Me.SMS2CheckBox, Me.MessageTextBox, Me.OriginatorTextBox, Me.BodyLabel, Me.OriginatorLabel, Me.FlashRadioBtn, Me.TwoWayRadioBtn, Me.OneWayRadioBtn, Me.TypeLabel, Me.Label1})
        Me.TextSMSPage.Location = New System.Drawing.Point(4, 22)
        Me.TextSMSPage.Name = "TextSMSPage"
        Me.TextSMSPage.Size = New System.Drawing.Size(360, 230)
        Me.TextSMSPage.TabIndex = 0
        Me.TextSMSPage.Text = "Text SMS"
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(224, 192)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.TabIndex = 16
        Me.DeleteButton.Text = "Delete"
        '
        'SendButton
        '
        Me.SendButton.Location = New System.Drawing.Point(80, 192)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.TabIndex = 15
        Me.SendButton.Text = "Send"
        '
        'ScheduleTextBox
        '
        Me.ScheduleTextBox.Enabled = False
        Me.ScheduleTextBox.Location = New System.Drawing.Point(224, 152)
        Me.ScheduleTextBox.Name = "ScheduleTextBox"
        Me.ScheduleTextBox.Size = New System.Drawing.Size(128, 20)
        Me.ScheduleTextBox.TabIndex = 9
        Me.ScheduleTextBox.Text = "YYYYMMDD:HH:MM:SS"
        '
        'SMS2CheckBox
        '
        Me.SMS2CheckBox.Location = New System.Drawing.Point(8, 152)
        Me.SMS2CheckBox.Name = "SMS2CheckBox"
        Me.SMS2CheckBox.TabIndex = 8
        Me.SMS2CheckBox.Text = "Use SendSMS2"
        '
        'MessageTextBox
        '
        Me.MessageTextBox.Location = New System.Drawing.Point(96, 40)
        Me.MessageTextBox.MaxLength = 160
        Me.MessageTextBox.Multiline = True
        Me.MessageTextBox.Name = "MessageTextBox"
        Me.MessageTextBox.Size = New System.Drawing.Size(232, 80)
        Me.MessageTextBox.TabIndex = 3
        Me.MessageTextBox.Text = ""
        '
        'OriginatorTextBox
        '
        Me.OriginatorTextBox.Location = New System.Drawing.Point(96, 16)
        Me.OriginatorTextBox.Name = "OriginatorTextBox"
        Me.OriginatorTextBox.Size = New System.Drawing.Size(232, 20)
        Me.OriginatorTextBox.TabIndex = 2
        Me.OriginatorTextBox.Text = ""
        '
        'BodyLabel
        '
        Me.BodyLabel.Location = New System.Drawing.Point(8, 40)
        Me.BodyLabel.Name = "BodyLabel"
        Me.BodyLabel.TabIndex = 1
        Me.BodyLabel.Text = "Message:"
        '
        'OriginatorLabel
        '
        Me.OriginatorLabel.Location = New System.Drawing.Point(8, 16)
        Me.OriginatorLabel.Name = "OriginatorLabel"
        Me.OriginatorLabel.TabIndex = 0
        Me.OriginatorLabel.Text = "Originator:"
        '
        'FlashRadioBtn
        '
        Me.FlashRadioBtn.Location = New System.Drawing.Point(264, 128)
        Me.FlashRadioBtn.Name = "FlashRadioBtn"
        Me.FlashRadioBtn.TabIndex = 7
        Me.FlashRadioBtn.Text = "Flash"
        '
        'TwoWayRadioBtn
        '
        Me.TwoWayRadioBtn.Location = New System.Drawing.Point(184, 128)
        Me.TwoWayRadioBtn.Name = "TwoWayRadioBtn"
        Me.TwoWayRadioBtn.TabIndex = 6
        Me.TwoWayRadioBtn.Text = "Two-Way"
        '
        'OneWayRadioBtn
        '
        Me.OneWayRadioBtn.Checked = True
        Me.OneWayRadioBtn.Location = New System.Drawing.Point(112, 128)
        Me.OneWayRadioBtn.Name = "OneWayRadioBtn"
        Me.OneWayRadioBtn.TabIndex = 5
        Me.OneWayRadioBtn.TabStop = True
        Me.OneWayRadioBtn.Text = "One-Way"
        '
        'TypeLabel
        '
        Me.TypeLabel.Location = New System.Drawing.Point(8, 128)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.TabIndex = 4
        Me.TypeLabel.Text = "SMS Type:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(136, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Scheduled (UTC)"
        '
        'BinarySMSPage
        '
        Me.BinarySMSPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureTextBox, Me.DeleteBinaryButton, Me.SendBinaryButton, Me.ScheduleUTCTextBox, Me.SendSMS2CheckBox, Me.ScheduleUTCLabel, Me.MNCTextBox, Me.MCCTextBox, Me.MNCLabel, Me.MCCLabel, Me.PictureRadioButton, Me.OperatorRadioButton, Me.RemoveRadioButton, Me.MonoRadioButton, Me.SMSTypeLabel, Me.BrowseButton, Me.BinaryFileTextBox, Me.Label2})
        Me.BinarySMSPage.Location = New System.Drawing.Point(4, 22)
        Me.BinarySMSPage.Name = "BinarySMSPage"
        Me.BinarySMSPage.Size = New System.Drawing.Size(360, 230)
        Me.BinarySMSPage.TabIndex = 1
        Me.BinarySMSPage.Text = "Binary SMS"
        '
        'PictureTextBox
        '
        Me.PictureTextBox.Location = New System.Drawing.Point(72, 112)
        Me.PictureTextBox.MaxLength = 120
        Me.PictureTextBox.Multiline = True
        Me.PictureTextBox.Name = "PictureTextBox"
        Me.PictureTextBox.Size = New System.Drawing.Size(272, 48)
        Me.PictureTextBox.TabIndex = 22
        Me.PictureTextBox.Text = ""
        '
        'DeleteBinaryButton
        '
        Me.DeleteBinaryButton.Location = New System.Drawing.Point(224, 200)
        Me.DeleteBinaryButton.Name = "DeleteBinaryButton"
        Me.DeleteBinaryButton.TabIndex = 21
        Me.DeleteBinaryButton.Text = "Delete"
        '
        'SendBinaryButton
        '
        Me.SendBinaryButton.Location = New System.Drawing.Point(80, 200)
        Me.SendBinaryButton.Name = "SendBinaryButton"
        Me.SendBinaryButton.TabIndex = 20
        Me.SendBinaryButton.Text = "Send"
        '
        'ScheduleUTCTextBox
        '
        Me.ScheduleUTCTextBox.Enabled = False
        Me.ScheduleUTCTextBox.Location = New System.Drawing.Point(224, 168)
        Me.ScheduleUTCTextBox.Name = "ScheduleUTCTextBox"
        Me.ScheduleUTCTextBox.Size = New System.Drawing.Size(128, 20)
        Me.ScheduleUTCTextBox.TabIndex = 18
        Me.ScheduleUTCTextBox.Text = "YYYYMMDD:HH:MM:SS"
        '
        'SendSMS2CheckBox
        '
        Me.SendSMS2CheckBox.Location = New System.Drawing.Point(8, 168)
        Me.SendSMS2CheckBox.Name = "SendSMS2CheckBox"
        Me.SendSMS2CheckBox.TabIndex = 17
        Me.SendSMS2CheckBox.Text = "Use SendSMS2"
        '
        'ScheduleUTCLabel
        '
        Me.ScheduleUTCLabel.Location = New System.Drawing.Point(128, 168)
        Me.ScheduleUTCLabel.Name = "ScheduleUTCLabel"
        Me.ScheduleUTCLabel.TabIndex = 19
        Me.ScheduleUTCLabel.Text = "Scheduled (UTC)"
        Me.ScheduleUTCLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MNCTextBox
        '
        Me.MNCTextBox.Location = New System.Drawing.Point(312, 64)
        Me.MNCTextBox.Name = "MNCTextBox"
        Me.MNCTextBox.Size = New System.Drawing.Size(40, 20)
        Me.MNCTextBox.TabIndex = 11
        Me.MNCTextBox.Text = ""
        '
        'MCCTextBox
        '
        Me.MCCTextBox.Location = New System.Drawing.Point(224, 64)
        Me.MCCTextBox.Name = "MCCTextBox"
        Me.MCCTextBox.Size = New System.Drawing.Size(40, 20)
        Me.MCCTextBox.TabIndex = 10
        Me.MCCTextBox.Text = ""
        '
        'MNCLabel
        '
        Me.MNCLabel.Location = New System.Drawing.Point(280, 64)
        Me.MNCLabel.Name = "MNCLabel"
        Me.MNCLabel.Size = New System.Drawing.Size(40, 23)
        Me.MNCLabel.TabIndex = 9
        Me.MNCLabel.Text = "MNC:"
        Me.MNCLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MCCLabel
        '
        Me.MCCLabel.Location = New System.Drawing.Point(184, 64)
        Me.MCCLabel.Name = "MCCLabel"
        Me.MCCLabel.Size = New System.Drawing.Size(40, 23)
        Me.MCCLabel.TabIndex = 8
        Me.MCCLabel.Text = "MCC:"
        Me.MCCLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureRadioButton
        '
        Me.PictureRadioButton.Location = New System.Drawing.Point(80, 88)
        Me.PictureRadioButton.Name = "PictureRadioButton"
        Me.PictureRadioButton.Size = New System.Drawing.Size(208, 24)
        Me.PictureRadioButton.TabIndex = 7
        Me.PictureRadioButton.Text = "Picture Message (message below)"
        '
        'OperatorRadioButton
        '
        Me.OperatorRadioButton.Location = New System.Drawing.Point(80, 64)
        Me.OperatorRadioButton.Name = "OperatorRadioButton"
        Me.OperatorRadioButton.TabIndex = 6
        Me.OperatorRadioButton.Text = "Operator Logo"
        '
        'RemoveRadioButton
        '
        Me.RemoveRadioButton.Checked = True
        Me.RemoveRadioButton.Location = New System.Drawing.Point(232, 40)
        Me.RemoveRadioButton.Name = "RemoveRadioButton"
        Me.RemoveRadioButton.TabIndex = 5
        Me.RemoveRadioButton.TabStop = True
        Me.RemoveRadioButton.Text = "Remove Logo"
        '
        'MonoRadioButton
        '
        Me.MonoRadioButton.Location = New System.Drawing.Point(80, 40)
        Me.MonoRadioButton.Name = "MonoRadioButton"
        Me.MonoRadioButton.TabIndex = 4
        Me.MonoRadioButton.Text = "Mono Ringtone"
        '
        'SMSTypeLabel
        '
        Me.SMSTypeLabel.Location = New System.Drawing.Point(16, 40)
        Me.SMSTypeLabel.Name = "SMSTypeLabel"
        Me.SMSTypeLabel.Size = New System.Drawing.Size(72, 23)
        Me.SMSTypeLabel.TabIndex = 3
        Me.SMSTypeLabel.Text = "SMS Type:"
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(280, 16)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(64, 23)
        Me.BrowseButton.TabIndex = 2
        Me.BrowseButton.Text = "Browse"
        '
        'BinaryFileTextBox
        '
        Me.BinaryFileTextBox.Location = New System.Drawing.Point(80, 16)
        Me.BinaryFileTextBox.Name = "BinaryFileTextBox"
        Me.BinaryFileTextBox.Size = New System.Drawing.Size(192, 20)
        Me.BinaryFileTextBox.TabIndex = 1
        Me.BinaryFileTextBox.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "FilePath:"
        '
        'MMSPage
        '
        Me.MMSPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.MidiRadioButton, Me.SendMMSButton, Me.AddContentButton, Me.CreateMMSButton, Me.MMSBrowseButton, Me.BmpRadioButton, Me.GifRadioButton, Me.JpegRadioButton, Me.MMSTxtTextBox, Me.MMSSubjectTextBox, Me.fPathTextBox, Me.TransIdTextBox, Me.ContentMMSLabel, Me.SubjectLabel, Me.fPathLabel, Me.TransIdLabel, Me.TextRadioButton})
        Me.MMSPage.Location = New System.Drawing.Point(4, 22)
        Me.MMSPage.Name = "MMSPage"
        Me.MMSPage.Size = New System.Drawing.Size(360, 230)
        Me.MMSPage.TabIndex = 2
        Me.MMSPage.Text = "MMS"
        '
        'SendMMSButton
        '
        Me.SendMMSButton.Location = New System.Drawing.Point(256, 200)
        Me.SendMMSButton.Name = "SendMMSButton"
        Me.SendMMSButton.Size = New System.Drawing.Size(88, 23)
        Me.SendMMSButton.TabIndex = 15
        Me.SendMMSButton.Text = "Send"
        '
        'AddContentButton
        '
        Me.AddContentButton.Location = New System.Drawing.Point(136, 200)
        Me.AddContentButton.Name = "AddContentButton"
        Me.AddContentButton.Size = New System.Drawing.Size(88, 23)
        Me.AddContentButton.TabIndex = 14
        Me.AddContentButton.Text = "Add Content"
        '
        'CreateMMSButton
        '
        Me.CreateMMSButton.Location = New System.Drawing.Point(16, 200)
        Me.CreateMMSButton.Name = "CreateMMSButton"
        Me.CreateMMSButton.Size = New System.Drawing.Size(88, 23)
        Me.CreateMMSButton.TabIndex = 13
        Me.CreateMMSButton.Text = "Create MMS"
        '
        'MMSBrowseButton
        '
        Me.MMSBrowseButton.Location = New System.Drawing.Point(280, 32)
        Me.MMSBrowseButton.Name = "MMSBrowseButton"
        Me.MMSBrowseButton.TabIndex = 12
        Me.MMSBrowseButton.Text = "Browse"
        '
        'BmpRadioButton
        '
        Me.BmpRadioButton.Location = New System.Drawing.Point(264, 80)
        Me.BmpRadioButton.Name = "BmpRadioButton"
        Me.BmpRadioButton.TabIndex = 10
        Me.BmpRadioButton.Text = "image/bmp"
        '
        'GifRadioButton
        '
        Me.GifRadioButton.Location = New System.Drawing.Point(184, 80)
        Me.GifRadioButton.Name = "GifRadioButton"
        Me.GifRadioButton.TabIndex = 9
        Me.GifRadioButton.Text = "image/gif"
        '
        'JpegRadioButton
        '
        Me.JpegRadioButton.Checked = True
        Me.JpegRadioButton.Location = New System.Drawing.Point(96, 80)
        Me.JpegRadioButton.Name = "JpegRadioButton"
        Me.JpegRadioButton.TabIndex = 8
        Me.JpegRadioButton.TabStop = True
        Me.JpegRadioButton.Text = "image/jpeg"
        '
        'MMSTxtTextBox
        '
        Me.MMSTxtTextBox.Location = New System.Drawing.Point(184, 128)
        Me.MMSTxtTextBox.Multiline = True
        Me.MMSTxtTextBox.Name = "MMSTxtTextBox"
        Me.MMSTxtTextBox.Size = New System.Drawing.Size(160, 64)
        Me.MMSTxtTextBox.TabIndex = 7
        Me.MMSTxtTextBox.Text = ""
        '
        'MMSSubjectTextBox
        '
        Me.MMSSubjectTextBox.Location = New System.Drawing.Point(96, 59)
        Me.MMSSubjectTextBox.Name = "MMSSubjectTextBox"
        Me.MMSSubjectTextBox.Size = New System.Drawing.Size(256, 20)
        Me.MMSSubjectTextBox.TabIndex = 6
        Me.MMSSubjectTextBox.Text = ""
        '
        'fPathTextBox
        '
        Me.fPathTextBox.Location = New System.Drawing.Point(96, 35)
        Me.fPathTextBox.Name = "fPathTextBox"
        Me.fPathTextBox.Size = New System.Drawing.Size(176, 20)
        Me.fPathTextBox.TabIndex = 5
        Me.fPathTextBox.Text = ""
        '
        'TransIdTextBox
        '
        Me.TransIdTextBox.Location = New System.Drawing.Point(96, 10)
        Me.TransIdTextBox.Name = "TransIdTextBox"
        Me.TransIdTextBox.Size = New System.Drawing.Size(256, 20)
        Me.TransIdTextBox.TabIndex = 4
        Me.TransIdTextBox.Text = ""
        '
        'ContentMMSLabel
        '
        Me.ContentMMSLabel.Location = New System.Drawing.Point(8, 80)
        Me.ContentMMSLabel.Name = "ContentMMSLabel"
        Me.ContentMMSLabel.TabIndex = 3
        Me.ContentMMSLabel.Text = "Content Type:"
        '
        'SubjectLabel
        '
        Me.SubjectLabel.Location = New System.Drawing.Point(8, 64)
        Me.SubjectLabel.Name = "SubjectLabel"
        Me.SubjectLabel.TabIndex = 2
        Me.SubjectLabel.Text = "Subject:"
        '
        'fPathLabel
        '
        Me.fPathLabel.Location = New System.Drawing.Point(8, 40)
        Me.fPathLabel.Name = "fPathLabel"
        Me.fPathLabel.TabIndex = 1
        Me.fPathLabel.Text = "File Path:"
        '
        'TransIdLabel
        '
        Me.TransIdLabel.Location = New System.Drawing.Point(8, 16)
        Me.TransIdLabel.Name = "TransIdLabel"
        Me.TransIdLabel.TabIndex = 0
        Me.TransIdLabel.Text = "Trans ID:"
        '
        'TextRadioButton
        '
        Me.TextRadioButton.Location = New System.Drawing.Point(96, 128)
        Me.TextRadioButton.Name = "TextRadioButton"
        Me.TextRadioButton.TabIndex = 11
        Me.TextRadioButton.Text = "text/plain ->"
        '
        'WAPSIPage
        '
        Me.WAPSIPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.UrlTextBox, Me.ContentTextBox, Me.SendWapsiBtn, Me.ContentLabel, Me.UrlLabel})
        Me.WAPSIPage.Location = New System.Drawing.Point(4, 22)
        Me.WAPSIPage.Name = "WAPSIPage"
        Me.WAPSIPage.Size = New System.Drawing.Size(360, 230)
        Me.WAPSIPage.TabIndex = 3
        Me.WAPSIPage.Text = "WAP SI"
        '
        'UrlTextBox
        '
        Me.UrlTextBox.Location = New System.Drawing.Point(96, 24)
        Me.UrlTextBox.Name = "UrlTextBox"
        Me.UrlTextBox.Size = New System.Drawing.Size(248, 20)
        Me.UrlTextBox.TabIndex = 4
        Me.UrlTextBox.Text = ""
        '
        'ContentTextBox
        '
        Me.ContentTextBox.Location = New System.Drawing.Point(96, 56)
        Me.ContentTextBox.Name = "ContentTextBox"
        Me.ContentTextBox.Size = New System.Drawing.Size(248, 20)
        Me.ContentTextBox.TabIndex = 3
        Me.ContentTextBox.Text = ""
        '
        'SendWapsiBtn
        '
        Me.SendWapsiBtn.Location = New System.Drawing.Point(144, 184)
        Me.SendWapsiBtn.Name = "SendWapsiBtn"
        Me.SendWapsiBtn.TabIndex = 2
        Me.SendWapsiBtn.Text = "Send"
        '
        'ContentLabel
        '
        Me.ContentLabel.Location = New System.Drawing.Point(16, 56)
        Me.ContentLabel.Name = "ContentLabel"
        Me.ContentLabel.TabIndex = 1
        Me.ContentLabel.Text = "Content:"
        '
        'UrlLabel
        '
        Me.UrlLabel.Location = New System.Drawing.Point(16, 24)
        Me.UrlLabel.Name = "UrlLabel"
        Me.UrlLabel.TabIndex = 0
        Me.UrlLabel.Text = "URL:"
        '
        'ReplySMSPage
        '
        Me.ReplySMSPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.getNextButton, Me.MsgTextBox, Me.TimeStampTextBox, Me.SenderTextBox, Me.MsgsLeftTextBox, Me.ContLabel, Me.TimestampLabel, Me.SenderLabel, Me.MsgLeftLabel})
        Me.ReplySMSPage.Location = New System.Drawing.Point(4, 22)
        Me.ReplySMSPage.Name = "ReplySMSPage"
        Me.ReplySMSPage.Size = New System.Drawing.Size(360, 230)
        Me.ReplySMSPage.TabIndex = 4
        Me.ReplySMSPage.Text = "Reply SMS"
        '
        'getNextButton
        '
        Me.getNextButton.Location = New System.Drawing.Point(264, 8)
        Me.getNextButton.Name = "getNextButton"
        Me.getNextButton.TabIndex = 8
        Me.getNextButton.Text = "Get Next"
        '
        'MsgTextBox
        '
        Me.MsgTextBox.Enabled = False
        Me.MsgTextBox.Location = New System.Drawing.Point(88, 96)
        Me.MsgTextBox.MaxLength = 160
        Me.MsgTextBox.Multiline = True
        Me.MsgTextBox.Name = "MsgTextBox"
        Me.MsgTextBox.Size = New System.Drawing.Size(256, 120)
        Me.MsgTextBox.TabIndex = 7
        Me.MsgTextBox.Text = ""
        '
        'TimeStampTextBox
        '
        Me.TimeStampTextBox.Enabled = False
        Me.TimeStampTextBox.Location = New System.Drawing.Point(88, 72)
        Me.TimeStampTextBox.Name = "TimeStampTextBox"
        Me.TimeStampTextBox.Size = New System.Drawing.Size(256, 20)
        Me.TimeStampTextBox.TabIndex = 6
        Me.TimeStampTextBox.Text = ""
        '
        'SenderTextBox
        '
        Me.SenderTextBox.Enabled = False
        Me.SenderTextBox.Location = New System.Drawing.Point(88, 48)
        Me.SenderTextBox.Name = "SenderTextBox"
        Me.SenderTextBox.Size = New System.Drawing.Size(256, 20)
        Me.SenderTextBox.TabIndex = 5
        Me.SenderTextBox.Text = ""
        '
        'MsgsLeftTextBox
        '
        Me.MsgsLeftTextBox.Enabled = False
        Me.MsgsLeftTextBox.Location = New System.Drawing.Point(88, 8)
        Me.MsgsLeftTextBox.Name = "MsgsLeftTextBox"
        Me.MsgsLeftTextBox.Size = New System.Drawing.Size(72, 20)
        Me.MsgsLeftTextBox.TabIndex = 4
        Me.MsgsLeftTextBox.Text = ""
        '
        'ContLabel
        '
        Me.ContLabel.Location = New System.Drawing.Point(8, 96)
        Me.ContLabel.Name = "ContLabel"
        Me.ContLabel.TabIndex = 3
        Me.ContLabel.Text = "Content:"
        '
        'TimestampLabel
        '
        Me.TimestampLabel.Location = New System.Drawing.Point(8, 72)
        Me.TimestampLabel.Name = "TimestampLabel"
        Me.TimestampLabel.TabIndex = 2
        Me.TimestampLabel.Text = "TimeStamp:"
        '
        'SenderLabel
        '
        Me.SenderLabel.Location = New System.Drawing.Point(8, 48)
        Me.SenderLabel.Name = "SenderLabel"
        Me.SenderLabel.TabIndex = 1
        Me.SenderLabel.Text = "Sender:"
        '
        'MsgLeftLabel
        '
        Me.MsgLeftLabel.Location = New System.Drawing.Point(8, 8)
        Me.MsgLeftLabel.Name = "MsgLeftLabel"
        Me.MsgLeftLabel.TabIndex = 0
        Me.MsgLeftLabel.Text = "Msgs Left:"
        '
        'IdLabel
        '
        Me.IdLabel.Location = New System.Drawing.Point(16, 392)
        Me.IdLabel.Name = "IdLabel"
        Me.IdLabel.TabIndex = 5
        Me.IdLabel.Text = "Message ID:"
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(16, 416)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.TabIndex = 6
        Me.StatusLabel.Text = "Message Status:"
        '
        'CheckButton
        '
        Me.CheckButton.Location = New System.Drawing.Point(152, 448)
        Me.CheckButton.Name = "CheckButton"
        Me.CheckButton.TabIndex = 7
        Me.CheckButton.Text = "Check"
        '
        'SerialNoTextBox
        '
        Me.SerialNoTextBox.Location = New System.Drawing.Point(104, 16)
        Me.SerialNoTextBox.Name = "SerialNoTextBox"
        Me.SerialNoTextBox.Size = New System.Drawing.Size(248, 20)
        Me.SerialNoTextBox.TabIndex = 8
        Me.SerialNoTextBox.Text = ""
        '
        'SmsKeyTextBox
        '
        Me.SmsKeyTextBox.Location = New System.Drawing.Point(104, 40)
        Me.SmsKeyTextBox.Name = "SmsKeyTextBox"
        Me.SmsKeyTextBox.Size = New System.Drawing.Size(248, 20)
        Me.SmsKeyTextBox.TabIndex = 9
        Me.SmsKeyTextBox.Text = ""
        '
        'ReplyEmlTextBox
        '
        Me.ReplyEmlTextBox.Location = New System.Drawing.Point(104, 64)
        Me.ReplyEmlTextBox.Name = "ReplyEmlTextBox"
        Me.ReplyEmlTextBox.Size = New System.Drawing.Size(248, 20)
        Me.ReplyEmlTextBox.TabIndex = 10
        Me.ReplyEmlTextBox.Text = ""
        '
        'RecipientsTextBox
        '
        Me.RecipientsTextBox.Location = New System.Drawing.Point(104, 88)
        Me.RecipientsTextBox.Name = "RecipientsTextBox"
        Me.RecipientsTextBox.Size = New System.Drawing.Size(248, 20)
        Me.RecipientsTextBox.TabIndex = 11
        Me.RecipientsTextBox.Text = ""
        '
        'MsgIdTextBox
        '
        Me.MsgIdTextBox.Location = New System.Drawing.Point(104, 392)
        Me.MsgIdTextBox.Name = "MsgIdTextBox"
        Me.MsgIdTextBox.Size = New System.Drawing.Size(248, 20)
        Me.MsgIdTextBox.TabIndex = 12
        Me.MsgIdTextBox.Text = ""
        '
        'MsgStatusTextBox
        '
        Me.MsgStatusTextBox.Location = New System.Drawing.Point(104, 416)
        Me.MsgStatusTextBox.Name = "MsgStatusTextBox"
        Me.MsgStatusTextBox.Size = New System.Drawing.Size(248, 20)
        Me.MsgStatusTextBox.TabIndex = 13
        Me.MsgStatusTextBox.Text = ""
        '
        'MidiRadioButton
        '
        Me.MidiRadioButton.Location = New System.Drawing.Point(96, 104)
        Me.MidiRadioButton.Name = "MidiRadioButton"
        Me.MidiRadioButton.TabIndex = 16
        Me.MidiRadioButton.Text = "audio/midi"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 486)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.MsgStatusTextBox, Me.MsgIdTextBox, Me.RecipientsTextBox, Me.ReplyEmlTextBox, Me.SmsKeyTextBox, Me.SerialNoTextBox, Me.CheckButton, Me.StatusLabel, Me.IdLabel, Me.SMSTabBox, Me.RecipientsLabel, Me.ReplyLabel, Me.KeyLabel, Me.SerialLabel})
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.SMSTabBox.ResumeLayout(False)
        Me.TextSMSPage.ResumeLayout(False)
        Me.BinarySMSPage.ResumeLayout(False)
        Me.MMSPage.ResumeLayout(False)
        Me.WAPSIPage.ResumeLayout(False)
        Me.ReplySMSPage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
