Imports System.Net
Imports System.Text
Imports System.IO
Public Class HTTPreader
    Implements IDataReader

    Private _url As String
    Private _encoding As String
    Private _splitter As String

    Public Sub New(ByVal url As String, ByVal encoding As String, ByVal splitter As String)
        _url = url
        _encoding = encoding
        _splitter = splitter
    End Sub

    ''' <summary>
    ''' Requests the stored URL and decodes the whole response body with the encoding looked up by
    ''' name. The Using blocks dispose the stream and the response even if reading fails.
    ''' </summary>
    Private Function read() As String Implements IDataReader.read
        Dim output As String = ""

        Dim request As WebClient = New WebClient
        request.Encoding = Encoding.UTF8
        Dim webRq As WebRequest = System.Net.WebRequest.Create(_url)
        ' Allows ten seconds, given in milliseconds, for GetResponse. A timeout or an HTTP error
        ' reaches the caller as a WebException.
        webRq.Timeout = 10000

        Using response As System.Net.WebResponse = webRq.GetResponse
            Using sr As New StreamReader(response.GetResponseStream, System.Text.Encoding.GetEncoding(_encoding))
                output = sr.ReadToEnd
            End Using
        End Using
        Return output
    End Function

    ''' <summary>
    ''' Uses the same splitting rule as the file reader: "None" yields one element holding the full
    ''' body, and any other value splits the body on that string, keeping empty parts.
    ''' </summary>
    Public Function readSplitted() As String() Implements IDataReader.readSplitted
        If _splitter.Equals("None") Then
            Dim toReturn(0) As String
            toReturn(0) = read()
            Return toReturn
        Else
            Dim temp As String = read()
            Dim toReturn(0) As String
            toReturn(0) = _splitter
            Return temp.Split(toReturn, StringSplitOptions.None)
        End If
    End Function

End Class
