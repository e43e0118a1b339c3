' Helpers for a form: checking that four required text inputs are filled, turning a numeric error
' code into a user-facing message, and loading a file's bytes. The methods share no state and can
' be called in any order. The error lookup and the file read rethrow failures wrapped with a short
' message, keeping the original as the inner exception.
Imports System.IO

Public Class FormFunctions

    'checks validity of parameters
    Public Function ValidateParameters(ByVal SerialNumber As String, ByVal SMSKey As String, ByVal ReplyEmail As String, ByVal Recipients As String) As Boolean

        ' Fields are checked in this order and only the first empty one is reported; with both key
        ' and email empty, only the key prompt shows. A Nothing argument compares equal to "" in
        ' VB, so it counts as empty.
        If SerialNumber = "" Then
            MessageBox.Show("Please enter a serial number.")
            Return False

        ElseIf SMSKey = "" Then
            MessageBox.Show("Please enter an SMS Key.")
            Return False

        ElseIf ReplyEmail = "" Then
            MessageBox.Show("Please enter a reply email.")
            Return False

        ElseIf Recipients = "" Then
            MessageBox.Show("Please eneter a recipient mobile.")
            Return False
        Else
            Return True
        End If

    End Function

    'returns corresponding error message from error code
    Public Function ErrorMessage(ByVal errorCode As Integer) As String

        Try

            ' Codes sharing a case, such as 5 and 6, get the same text; any unlisted code, such as
            ' 0, 4 or a negative value, gets the general error message.
            Select Case errorCode

                Case 1

                    ErrorMessage = "Feature not available."

                Case 2

                    ErrorMessage = "Service temporarily unavailable, Please try again later."

                Case 3

                    ErrorMessage = "Too many previous login attempts, your account has been dissabled for 1 hour."

                Case 5, 6

                    ErrorMessage = "No more credits left. Please go to http://www.sms-vendor.example/purchase/ to purchase more credits."

                Case 8

                    ErrorMessage = "One or more invalid destinations detected."

                Case 10

                    ErrorMessage = "Invalid serial number, please check your serial number and try again."

                Case 14

                    ErrorMessage = "Invalid binary content format."

                Case 21

                    ErrorMessage = "Invalid reply email address. Please check the format and try again."

                Case 41, 42

                    ErrorMessage = "Invalid Transaction ID."

                Case 43, 44

                    ErrorMessage = "Invalid MMS content. Please check the content and try again."

                Case 70

                    ErrorMessage = "Invalid UTC format. Please check the Schedule date and try again."

                Case Else

                    ErrorMessage = "General Error. Please check internet connection and try again."

            End Select

            Return ErrorMessage

        Catch ex As Exception

            Throw New Exception("Unable to convert ErrorCode.", ex)

        End Try


    End Function

    'reads binary file and converts it to bytes
    Public Function ReadBinaryFile(ByVal filePath As String, ByRef contentArray() As Byte) As Boolean

        Try
            ' Using closes the file also when the length or the read fails.
            Using sourceFileStream As New FileStream(filePath, FileMode.Open, FileAccess.Read)
                Dim binReader As New BinaryReader(sourceFileStream)
                ' The caller's array is replaced through ByRef with the whole file, read in one
                ' call; CInt overflows for files above Integer.MaxValue bytes, and that failure is
                ' wrapped below.
                contentArray = binReader.ReadBytes(CInt(sourceFileStream.Length()))

                binReader.Close()
                sourceFileStream.Close()
            End Using

            ' The method never returns False, since every failure is thrown instead.
            Return True

        Catch ex As Exception

            Throw New Exception("Unable to read binary file.", ex)

        End Try

    End Function

End Class
