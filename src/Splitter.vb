''' <summary>
''' Translates a separator name from a fixed list into the literal text it stands for. Any other
''' name, including "None", is returned unchanged, so a typed separator passes straight through.
''' </summary>
Module Splitter
    Public Function getSplitter(splitterName As String) As String
        Select Case splitterName
            Case "Newline html (<br>)"
                Return "<br>"
            Case "Newline Windows (\r\n)"
                Return vbCrLf
            Case "Newline others (\n)"
                Return vbLf
            Case "Dash with spaces ( - )"
                Return " - "
            Case "Dash without spaces (-)"
                Return "-"
            Case "Slash with spaces ( / )"
                Return " / "
            Case "Slash without spaces (/)"
                Return "/"
            Case Else
                Return splitterName
        End Select
    End Function
End Module
