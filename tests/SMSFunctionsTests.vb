Imports System.ComponentModel
Imports System.Reflection
Imports Xunit

Public Class SMSFunctionsTests

    <Fact>
    Public Sub DisposeReleasesTheProxy()
        Dim sms As New SMSFunctions()
        ' The proxy is read from the private SoapServer field by reflection, and its Disposed
        ' event shows whether Dispose reached it.
        Dim proxy As Component = GetType(SMSFunctions).GetField("SoapServer", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(sms)
        Dim released As Boolean = False
        AddHandler proxy.Disposed, Sub() released = True
        sms.Dispose()
        Assert.True(released)
    End Sub

End Class
