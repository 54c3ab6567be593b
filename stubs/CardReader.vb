Imports System.IO
Imports System.Web
Imports System.Web.SessionState
Imports System.Xml

Namespace Stubs
    ''' <summary>
    ''' STAND-IN for the ID card reader's own software, a device that is not part of this page. For
    ''' the signed-in browser's session it writes what the reader leaves when a card is inserted:
    ''' Documents/Temp/EID_(session id).xml, whose root EmiratesID holds, in this order, CardNumber,
    ''' IDNumber, FullName, Sex, Nationality, DateOfBirth (dd/MM/yyyy), Mobile, Emirate, ExpiryDate
    ''' and Photo (the file name of the card's photo), and beside it that photo, here a blank
    ''' placeholder. The page's "Import Patient Data" then reads them.
    ''' </summary>
    Public Class CardReader
        Implements IHttpHandler, IRequiresSessionState

        Private Shared ReadOnly Fields As String() = {"CardNumber", "IDNumber", "FullName", "Sex", "Nationality", "DateOfBirth", "Mobile", "Emirate", "ExpiryDate"}

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            context.Response.ContentType = "text/html"
            If context.Session("UserCode") Is Nothing Then
                context.Response.Write("Sign in first: the card is read for the signed-in browser's session.")
                Return
            End If
            Dim message As String = ""
            If context.Request.HttpMethod = "POST" Then
                Dim folder As String = context.Server.MapPath("~/Documents/Temp")
                Directory.CreateDirectory(folder)
                Dim photo As String = "EID_" & context.Session.SessionID & ".png"
                File.Copy(context.Server.MapPath("~/Img/nophoto.png"), Path.Combine(folder, photo), True)
                Using writer As XmlWriter = XmlWriter.Create(Path.Combine(folder, "EID_" & context.Session.SessionID & ".xml"))
                    writer.WriteStartElement("EmiratesID")
                    For Each field As String In Fields
                        writer.WriteElementString(field, context.Request.Form(field))
                    Next
                    writer.WriteElementString("Photo", photo)
                    writer.WriteEndElement()
                End Using
                message = "<p>Card inserted for session " & context.Session.SessionID & ".</p>"
            End If
            context.Response.Write("<!DOCTYPE html><html><head><title>Card reader (stand-in)</title></head><body><h3>Card reader (stand-in)</h3>" & message & "<form method=""post"">")
            For Each field As String In Fields
                context.Response.Write("<p>" & field & " <input name=""" & field & """ /></p>")
            Next
            context.Response.Write("<p><input type=""submit"" value=""Insert card"" /></p></form></body></html>")
        End Sub
    End Class
End Namespace
