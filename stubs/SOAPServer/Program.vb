' Stands in for the SMS gateway's web service, which can't be had here: it serves the SOAP
' operations that BelnoRia's proxy calls at /SOAPServer, and takes handset replies at /reply.
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Http
Imports Microsoft.Extensions.DependencyInjection
Imports SoapCore

Module Program

    Sub Main(args As String())
        Dim builder = WebApplication.CreateBuilder(New WebApplicationOptions With {.Args = args, .ContentRootPath = AppContext.BaseDirectory})
        builder.Services.AddSoapCore()
        builder.Services.AddSingleton(New Gateway(builder.Configuration))
        Dim app = builder.Build()
        CType(app, IApplicationBuilder).UseSoapEndpoint(Of Gateway)("/SOAPServer", New SoapEncoderOptions(), SoapSerializer.XmlSerializer)
        app.MapPost("/reply", New RequestDelegate(AddressOf PostReply))
        app.Run()
    End Sub

    ''' <summary>
    ''' A handset's reply to a two-way message: form fields msgid and text. 400 when it is refused.
    ''' </summary>
    Private Async Function PostReply(context As HttpContext) As Task
        Dim form = Await context.Request.ReadFormAsync()
        Dim gateway = context.RequestServices.GetRequiredService(Of Gateway)()
        If gateway.QueueReply(form("msgid").ToString(), form("text").ToString()) Then
            Await context.Response.WriteAsync("queued" & vbLf)
        Else
            context.Response.StatusCode = StatusCodes.Status400BadRequest
            Await context.Response.WriteAsync("no two-way message with that id" & vbLf)
        End If
    End Function

End Module
