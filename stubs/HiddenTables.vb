' Stand-in for the program's hidden string and number tables. Those tables are the program's own
' hidden data and are not part of the source; they are not rebuilt here. No offset has a value:
' every string reads as empty, and every number is refused, since the code uses these numbers as
' loop bounds, steps, sizes, indexes and compare options, where a guessed value could loop
' forever or index wrongly.

Friend NotInheritable Class ResourceStrings
    Friend Shared Function GetString(offset As Integer) As String
        Return String.Empty
    End Function
End Class

Friend NotInheritable Class FlagReader
    Friend Shared Function GetInt(offset As Integer) As Integer
        Throw New InvalidOperationException("Hidden number " & offset & " is not available: the hidden number table is not part of the source.")
    End Function

    Friend Shared Function GetValue(offset As Integer) As Integer
        Return GetInt(offset)
    End Function
End Class
