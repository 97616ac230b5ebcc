' The small helpers through which PageDataService makes their framework calls.
Imports System.Data.SqlClient
Imports System.Net
Imports System.Text
Imports Microsoft.VisualBasic.CompilerServices

Friend NotInheritable Class BuilderFactory
    Friend Shared Function Invoke(text As String) As StringBuilder
        Return New StringBuilder(text)
    End Function
End Class

Friend NotInheritable Class CharClassifier
    Friend Shared Function Invoke(c As Char) As Boolean
        Return Char.IsDigit(c)
    End Function
End Class

Friend NotInheritable Class CharCounter
    Friend Shared Function Invoke(left As String, right As String, textCompare As Boolean) As Integer
        Return Operators.CompareString(left, right, textCompare)
    End Function
End Class

Friend NotInheritable Class CommandConnectionSetter
    Friend Shared Sub Apply(command As SqlCommand, connection As SqlConnection)
        command.Connection = connection
    End Sub
End Class

Friend NotInheritable Class ComparisonChecker
    Friend Shared Function Apply(left As String, right As String) As Boolean
        Return left = right
    End Function
End Class

Friend NotInheritable Class ConnectionCloser
    Friend Shared Sub Apply(connection As SqlConnection)
        connection.Close()
    End Sub
End Class

Friend NotInheritable Class ConnectionStringSetter
    Friend Shared Sub Apply(connection As SqlConnection, connectionString As String)
        connection.ConnectionString = connectionString
    End Sub
End Class

Friend NotInheritable Class CryptoTransform
    Friend Shared Function Apply(encoding As Encoding, text As String) As Byte()
        Return encoding.GetBytes(text)
    End Function
End Class

Friend NotInheritable Class CryptoTransformAlt
    Friend Shared Function Apply(encoding As Encoding, bytes As Byte()) As String
        Return encoding.GetString(bytes)
    End Function
End Class

Friend NotInheritable Class ErrorReporter
    Friend Shared Sub Invoke()
        ProjectData.ClearProjectError()
    End Sub
End Class

Friend NotInheritable Class ExceptionLogger
    Friend Shared Sub Invoke(ex As Exception)
        ProjectData.SetProjectError(ex)
    End Sub
End Class

Friend NotInheritable Class LeftPartReader
    Friend Shared Function Invoke(text As String, length As Integer) As String
        Return Strings.Left(text, length)
    End Function
End Class

Friend NotInheritable Class LengthHelper
    Friend Shared Function Apply(text As String, marker As String) As Integer
        Return Strings.InStr(text, marker)
    End Function
End Class

Friend NotInheritable Class ListFactory
    Friend Shared Function Invoke() As ArrayList
        Return New ArrayList()
    End Function
End Class

Friend NotInheritable Class MidPartReader
    Friend Shared Function Apply(text As String, start As Integer, count As Integer) As String
        Return text.Remove(start, count)
    End Function
End Class

Friend NotInheritable Class PositionFinder
    Friend Shared Function Invoke(text As String, find As String, compare As CompareMethod) As Integer
        Return Strings.InStr(text, find, compare)
    End Function
End Class

Friend NotInheritable Class Sentinel001
    Friend Shared Sub Apply(client As WebClient, encoding As Encoding)
        client.Encoding = encoding
    End Sub
End Class

Friend NotInheritable Class Sentinel004
    Friend Shared Function Apply(command As SqlCommand) As SqlDataReader
        Return command.ExecuteReader()
    End Function
End Class

Friend NotInheritable Class Sentinel017
    Friend Shared Function Apply(text As String, start As Integer, length As Integer) As String
        Return Strings.Mid(text, start, length)
    End Function
End Class

Friend NotInheritable Class Sentinel020
    Friend Shared Function Invoke(text As String) As Byte()
        Return Convert.FromBase64String(text)
    End Function
End Class

Friend NotInheritable Class Sentinel025
    Friend Shared Function Apply(list As ArrayList, value As Object) As Integer
        Return list.Add(value)
    End Function
End Class

Friend NotInheritable Class Sentinel037
    Friend Shared Function Invoke(c As Char) As Boolean
        Return Char.IsDigit(c)
    End Function
End Class

Friend NotInheritable Class Sentinel052
    Friend Shared Sub Apply(builder As StringBuilder, index As Integer, c As Char)
        builder(index) = c
    End Sub
End Class

Friend NotInheritable Class Sentinel054
    Friend Shared Function Invoke(bytes As Byte()) As String
        Return Convert.ToBase64String(bytes)
    End Function
End Class

Friend NotInheritable Class Sentinel066
    Friend Shared Sub Apply(list As ArrayList)
        list.Clear()
    End Sub
End Class

Friend NotInheritable Class Sentinel069
    Friend Shared Function Apply(text As String) As Integer
        Return Strings.Len(text)
    End Function
End Class

Friend NotInheritable Class Sentinel070
    Friend Shared Function Apply(builder As StringBuilder) As Integer
        Return builder.Length
    End Function
End Class

Friend NotInheritable Class Sentinel080
    Friend Shared Function Apply(reader As SqlDataReader, name As String) As Object
        Return reader(name)
    End Function
End Class

Friend NotInheritable Class Sentinel086
    Friend Shared Function Invoke(parts As String()) As String
        Return String.Concat(parts)
    End Function
End Class

Friend NotInheritable Class Sentinel101
    Friend Shared Function Apply(reader As SqlDataReader) As Boolean
        Return reader.Read()
    End Function
End Class

Friend NotInheritable Class Sentinel103
    Friend Shared Sub Apply(command As SqlCommand, text As String)
        command.CommandText = text
    End Sub
End Class

Friend NotInheritable Class Sentinel109
    Friend Shared Function Apply(text As String, start As Integer) As String
        Return Strings.Mid(text, start)
    End Function
End Class

Friend NotInheritable Class Sentinel110
    Friend Shared Function Invoke() As WebClient
        Return New WebClient()
    End Function
End Class

Friend NotInheritable Class Sentinel128
    Friend Shared Function Apply(builder As StringBuilder, index As Integer) As Char
        Return builder(index)
    End Function
End Class

Friend NotInheritable Class SharedHolder01
    Friend Shared Sub Apply(connection As SqlConnection)
        connection.Open()
    End Sub
End Class

Friend NotInheritable Class SharedHolder09
    Friend Shared Function Apply(list As ArrayList) As Integer
        Return list.Count
    End Function
End Class

Friend NotInheritable Class SharedHolder17
    Friend Shared Function Invoke(value As Object) As String
        Return CStr(value)
    End Function
End Class

Friend NotInheritable Class SharedHolder26
    Friend Shared Function Apply(list As ArrayList, index As Integer) As Object
        Return list(index)
    End Function
End Class

Friend NotInheritable Class SharedHolder27
    Friend Shared Function Apply(builder As StringBuilder) As String
        Return builder.ToString()
    End Function
End Class

Friend NotInheritable Class SharedHolder44
    Friend Shared Function Invoke(expression As String, find As String, replacement As String, start As Integer, count As Integer, compare As CompareMethod) As String
        Return Strings.Replace(expression, find, replacement, start, count, compare)
    End Function
End Class

Friend NotInheritable Class SharedHolder51
    Friend Shared Function Invoke() As Encoding
        Return Encoding.UTF8
    End Function
End Class

Friend NotInheritable Class SharedHolder62
    Friend Shared Function Invoke(left As Object, right As Object) As Object
        Return Operators.ConcatenateObject(left, right)
    End Function
End Class

Friend NotInheritable Class SqlCommandFactory
    Friend Shared Function Invoke() As SqlCommand
        Return New SqlCommand()
    End Function
End Class

Friend NotInheritable Class SqlConnectionFactory
    Friend Shared Function Invoke() As SqlConnection
        Return New SqlConnection()
    End Function
End Class

Friend NotInheritable Class StringAppender
    Friend Shared Function Invoke(left As String, right As String) As String
        Return String.Concat(left, right)
    End Function
End Class

Friend NotInheritable Class StringJoiner
    Friend Shared Function Apply(text As String, find As String, replacement As String) As String
        Return Strings.Replace(text, find, replacement)
    End Function
End Class

Friend NotInheritable Class StringNormalizer
    Friend Shared Function Invoke(c As Char) As String
        Return CStr(c)
    End Function
End Class

Friend NotInheritable Class SubstringProvider
    Friend Shared Function Apply(text As String, index As Integer) As Char
        Return text.Chars(index)
    End Function
End Class

Friend NotInheritable Class TextConverter
    Friend Shared Function Invoke(text As String) As String
        Return Strings.Trim(text)
    End Function
End Class

Friend NotInheritable Class UploadHelper
    Friend Shared Function Apply(client As WebClient, address As String, data As String) As String
        Return client.UploadString(address, data)
    End Function
End Class
