' Sends a fixed UTF-8 string as a form-encoded POST body to one HTTP endpoint and shows the
' server's reply on the console and in a message box.
Imports System.IO
Imports System.Net
Imports System.Text

Namespace Examples.System.Net

Public Class WebRequestPostExample

    Public Shared Sub Main()
        Dim request As WebRequest = WebRequest.Create("https://loyalty-service.example/ws")

        request.Method = "POST"
        Dim content As String = "This is a test that posts this string to a Web server."
        Dim reqBytes As Byte() = Encoding.UTF8.GetBytes(content)
        request.ContentType = "application/x-www-form-urlencoded"
        ' The declared length must equal the byte count written below, so it comes from the
        ' encoded bytes and not from the character count.
        request.ContentLength = reqBytes.Length
        Dim s As Stream = request.GetRequestStream()
        s.Write(reqBytes, 0, reqBytes.Length)
        s.Close()

        ' This call is outside the Try, so if it throws, the Finally cleanup is skipped.
        Dim response As WebResponse = request.GetResponse()
        Dim reader As StreamReader = Nothing
        Try

        Console.WriteLine(CType(response, HttpWebResponse).StatusDescription)
        s = response.GetResponseStream()
        reader = New StreamReader(s)


        Dim responseFromServer As String = reader.ReadToEnd()

        Console.WriteLine(responseFromServer)

        Dim respuesta As String
        respuesta = responseFromServer

        MsgBox(respuesta)
        Finally
            If reader IsNot Nothing Then reader.Close()
            ' At this point s holds the response stream, because the request stream was closed
            ' above.
            s.Close()
            response.Close()
        End Try
    End Sub
End Class
End Namespace
