''' <summary>
''' Reads text either as one string or already split into an array.
''' </summary>
Public Interface IDataReader
    Function read() As String
    Function readSplitted() As String()
End Interface
