Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class FormFunctionsTests

    ''' <summary>
    ''' Runs check while a timer closes each message box that it shows.
    ''' </summary>
    Private Shared Function WithMessageBoxesClosed(check As Func(Of Boolean)) As Boolean
        ' A Windows Forms timer ticks through this thread's message loop, so ticks arrive every
        ' 200 ms while a modal box pumps messages, on the same thread as check.
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(box) box.Close())
            closer.Start()
            Return check()
        End Using
    End Function

    <Fact>
    Public Sub ValidateParametersRejectsAFieldPassedAsNothing()
        Dim func As New FormFunctions()
        Assert.True(func.ValidateParameters("DEMO-0001", "demo-key", "tester@example.com", "+447700900123"))
        ' Only the rejecting call runs under the closer, so a box it shows can't block the test.
        Assert.False(WithMessageBoxesClosed(Function() func.ValidateParameters("DEMO-0001", "demo-key", Nothing, "+447700900123")))
    End Sub

    <Theory>
    <InlineData(1, "Feature not available.")>
    <InlineData(5, "No more credits left.")>
    <InlineData(6, "No more credits left.")>
    <InlineData(8, "One or more invalid destinations detected.")>
    <InlineData(10, "Invalid serial number")>
    <InlineData(14, "Invalid binary content format.")>
    <InlineData(21, "Invalid reply email address.")>
    <InlineData(41, "Invalid Transaction ID.")>
    <InlineData(42, "Invalid Transaction ID.")>
    <InlineData(43, "Invalid MMS content.")>
    <InlineData(44, "Invalid MMS content.")>
    <InlineData(70, "Invalid UTC format.")>
    <InlineData(0, "General Error.")>
    Public Sub ErrorMessageMapsEachCode(code As Integer, expectedStart As String)
        ' Only the start of each text is compared, so a message may carry more after it.
        Assert.StartsWith(expectedStart, New FormFunctions().ErrorMessage(code))
    End Sub

    <Fact>
    Public Sub ReadBinaryFileReadsTheWholeFile()
        ' GetTempFileName already creates the file, and the Finally removes it even when an
        ' assertion fails.
        Dim path As String = System.IO.Path.GetTempFileName()
        Try
            ' The bytes include 0 and 255, so a read that lost or changed either end of the byte
            ' range would fail the comparison.
            File.WriteAllBytes(path, New Byte() {66, 77, 0, 255, 7})
            Dim content() As Byte = Nothing
            Assert.True(New FormFunctions().ReadBinaryFile(path, content))
            Assert.Equal(New Byte() {66, 77, 0, 255, 7}, content)
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub ReadBinaryFileWrapsAMissingFile()
        Dim content() As Byte = Nothing
        ' Assert.Throws matches the exact type, so the call must throw a plain Exception, with the
        ' file error kept as its inner exception.
        Dim ex As Exception = Assert.Throws(Of Exception)(
            Function() New FormFunctions().ReadBinaryFile(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()), content))
        Assert.Equal("Unable to read binary file.", ex.Message)
        Assert.IsType(Of FileNotFoundException)(ex.InnerException)
    End Sub

End Class
