Imports System.IO
Imports System.Text
Public Class FileReader
    Implements IDataReader

    Private _filename As String
    Private _encoding As String
    Private _splitter As String

    ''' <summary>
    ''' Only stores the settings. The file is opened again on each read, so changes to it between
    ''' calls are picked up.
    ''' </summary>
    Public Sub New(ByVal filename As String, ByVal encoding As String, ByVal splitter As String)
        _filename = filename
        _encoding = encoding
        _splitter = splitter
    End Sub

    ''' <summary>
    ''' Reads the whole file using the encoding looked up by name. A missing file raises
    ''' FileNotFoundException rather than returning empty text.
    ''' </summary>
    Private Function read() As String Implements IDataReader.read
        Dim output As String = ""

        If System.IO.File.Exists(_filename) = True Then
            Dim objReader As New System.IO.StreamReader(_filename, System.Text.Encoding.GetEncoding(_encoding))
            output = objReader.ReadToEnd()
            objReader.Close()
        Else
            Throw New FileNotFoundException("File " & _filename & " does not exist!")
        End If

        Return output
    End Function

    ''' <summary>
    ''' The value "None" returns the whole text as one element. Any other value splits on that
    ''' string and keeps empty parts, so "a&lt;br&gt;&lt;br&gt;b" split on "&lt;br&gt;" gives "a",
    ''' "" and "b".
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
