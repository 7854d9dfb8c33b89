' Stands in for the licence server (/lic/checksh.php, /lic/submit.php) the serial checks post to.
Imports System
Imports System.Net
Imports System.Text

Namespace LicenseServer

    ''' <summary>
    ''' Listens on http://127.0.0.1:PORT/ (PORT is the one command-line argument) and answers every
    ''' request, the serial check and the registration submit alike, with "Invalid": the check then
    ''' reports "Invalid Serial Numeber" and the submit "Error Submitting Your Request", so nothing
    ''' is installed. Runs until the process ends.
    ''' </summary>
    Public Module Program

        Public Sub Main(args As String())
            Dim listener As New HttpListener
            listener.Prefixes.Add("http://127.0.0.1:" & CInt(args(0)) & "/")
            listener.Start()
            Console.WriteLine("Licence server stand-in on " & listener.Prefixes(0))
            Dim reply As Byte() = Encoding.UTF8.GetBytes("Invalid")
            Do
                Dim context As HttpListenerContext = listener.GetContext()
                context.Response.ContentType = "text/plain; charset=utf-8"
                context.Response.ContentLength64 = reply.Length
                context.Response.OutputStream.Write(reply, 0, reply.Length)
                context.Response.Close()
            Loop
        End Sub

    End Module

End Namespace
