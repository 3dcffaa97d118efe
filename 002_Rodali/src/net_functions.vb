Imports System.Net
Imports System.Net.NetworkInformation
Imports System.IO

Public Class net_functions

    ''' <summary>
    ''' Counts as online only if a read stream to the address opens. Any exception means False, and
    ''' Using disposes both objects.
    ''' </summary>
    Public Shared Function IsNetwork() As Boolean
        Try
            Using client = New WebClient(), _
                    stream = client.OpenRead("http://www.google.com")
                Return True
            End Using
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sends data unencoded as a form body, so the caller must URL-encode it.
    ''' </summary>
    Public Shared Function PHP(ByVal url As String, ByVal method As String, ByVal data As String)
        Try
            Console.WriteLine("I am here")

            Dim request As WebRequest
            Dim stream As Stream
            Dim response As WebResponse
            Dim reader As StreamReader

            request = WebRequest.Create(url)
            request.Method = method
            ' ContentLength counts UTF-8 bytes, not characters. For example, "অ" is 1 character
            ' but 3 bytes.
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(data)
            ' Set the ContentType property of the WebRequest.
            request.ContentType = "application/x-www-form-urlencoded"
            ' Set the ContentLength property of the WebRequest.
            request.ContentLength = byteArray.Length
            ' Get the request stream.
            stream = request.GetRequestStream()
            ' Write the data to the request stream.
            Using stream
                stream.Write(byteArray, 0, byteArray.Length)
                ' Close the Stream object.
                stream.Close()
            End Using
            ' Get the response.
            response = request.GetResponse()
            Using response
                ' Get the stream containing content returned by the server.
                stream = response.GetResponseStream()
                ' Open the stream using a StreamReader for easy access.
                reader = New StreamReader(stream)
                ' Read the content.
                Dim responseFromServer As String = reader.ReadToEnd()
                ' Clean up the streams.
                reader.Close()
                stream.Close()
                response.Close()
                Return responseFromServer
            End Using
        Catch ex As Exception
            ' Any failure, including an HTTP error status, returns the literal "ERROR". A server
            ' reply of "ERROR" cannot be told apart from a failure.
            Return "ERROR"
        End Try
    End Function

End Class
