#Region " -------------------- I M P O R T S -------------------- "
Imports System.Data.SqlClient
Imports System.Net
Imports System.Text
Imports Microsoft.VisualBasic.CompilerServices
#End Region

Public NotInheritable Class PageDataService
#Region " -------------------- F I E L D S -------------------- "
    Private KEY_1 As String = ResourceStrings.GetString( 29532 )
    Private KEY_2 As String = ResourceStrings.GetString( 29814 )
#End Region
    Private Function EncodeDigits( plainText As String ) As String
        Dim sb As New StringBuilder( plainText )

        For i As Integer = FlagReader.GetInt( 7240 ) To ( sb.Length - FlagReader.GetInt( 7236 ) ) Step FlagReader.GetInt( 7316 )
            Dim temp As Char = sb( i )
            If ( Char.IsDigit( temp ) ) Then

                If ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27410 ), FlagReader.GetInt( 7244 ) <> 0 ) = FlagReader.GetInt( 7248 ) ) Then
                    sb( i ) = ChrW( FlagReader.GetInt( 7252 ) )
                ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27413 ), FlagReader.GetInt( 7256 ) <> 0 ) = FlagReader.GetInt( 7260 ) ) Then
                    sb( i ) = ChrW( FlagReader.GetInt( 7264 ) )
                ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27416 ), FlagReader.GetInt( 7268 ) <> 0 ) = FlagReader.GetInt( 7272 ) ) Then
                    sb( i ) = ChrW( FlagReader.GetInt( 7276 ) )
                ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27419 ), FlagReader.GetInt( 7280 ) <> 0 ) = FlagReader.GetInt( 7284 ) ) Then
                    sb( i ) = ChrW( FlagReader.GetInt( 7288 ) )
                ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27422 ), FlagReader.GetInt( 7292 ) <> 0 ) = FlagReader.GetInt( 7296 ) ) Then
                    sb( i ) = ChrW( FlagReader.GetInt( 7300 ) )
                ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27425 ), FlagReader.GetInt( 7304 ) <> 0 ) = FlagReader.GetInt( 7308 ) ) Then
                    sb( i ) = ChrW( FlagReader.GetInt( 7312 ) )
                End If
            End If
        Next i

        Return sb.ToString()
    End Function
    Private Function DecodeDigits( encodedText As String ) As String
        Dim sb As New StringBuilder( encodedText )

        For i As Integer = FlagReader.GetInt( 7324 ) To ( sb.Length - FlagReader.GetInt( 7320 ) ) Step FlagReader.GetInt( 7400 )
            Dim temp As Char = sb( i )

            If ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27428 ), FlagReader.GetInt( 7328 ) <> 0 ) = FlagReader.GetInt( 7332 ) ) Then
                sb( i ) = ChrW( FlagReader.GetInt( 7336 ) )
            ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27431 ), FlagReader.GetInt( 7340 ) <> 0 ) = FlagReader.GetInt( 7344 ) ) Then
                sb( i ) = ChrW( FlagReader.GetInt( 7348 ) )
            ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27434 ), FlagReader.GetInt( 7352 ) <> 0 ) = FlagReader.GetInt( 7356 ) ) Then
                sb( i ) = ChrW( FlagReader.GetInt( 7360 ) )
            ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27437 ), FlagReader.GetInt( 7364 ) <> 0 ) = FlagReader.GetInt( 7368 ) ) Then
                sb( i ) = ChrW( FlagReader.GetInt( 7372 ) )
            ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27440 ), FlagReader.GetInt( 7376 ) <> 0 ) = FlagReader.GetInt( 7380 ) ) Then
                sb( i ) = ChrW( FlagReader.GetInt( 7384 ) )
            ElseIf ( Operators.CompareString( CStr( temp ),
                ResourceStrings.GetString( 27443 ), FlagReader.GetInt( 7388 ) <> 0 ) = FlagReader.GetInt( 7392 ) ) Then
                sb( i ) = ChrW( FlagReader.GetInt( 7396 ) )
            End If
        Next i
        Return sb.ToString()
    End Function
    Friend Function ReadSetting( ByVal mode As Integer, ByVal value As String ) As String
        If ( mode = FlagReader.GetInt( 7404 ) ) Then
            Return EncodeDigits( EncodeBase64Rounds( value ) )
        ElseIf ( mode = FlagReader.GetInt( 7408 ) ) Then
            Return DecodeBase64Rounds( DecodeDigits( value ) )
        End If
        Return ""
    End Function
    Private Function EncodeBase64Rounds( ByVal value As String ) As String
        Dim result As Byte() = Encoding.UTF8.GetBytes( value )
        Dim tmp As String = Convert.ToBase64String( result )
        result = Encoding.UTF8.GetBytes( tmp )
        tmp = Convert.ToBase64String( result )
        result = Encoding.UTF8.GetBytes( tmp )
        tmp = Convert.ToBase64String( result )
        result = Encoding.UTF8.GetBytes( tmp )
        tmp = Convert.ToBase64String( result )
        result = Encoding.UTF8.GetBytes( tmp )
        tmp = Convert.ToBase64String( result )
        Return tmp
    End Function
    Private Function DecodeBase64Rounds( ByVal value As String ) As String
        Dim tmp As String = value
        Try
            Dim result As Byte() = Convert.FromBase64String( tmp )
            tmp = Encoding.UTF8.GetString( result )
            result = Convert.FromBase64String( tmp )
            tmp = Encoding.UTF8.GetString( result )
            result = Convert.FromBase64String( tmp )
            tmp = Encoding.UTF8.GetString( result )
            result = Convert.FromBase64String( tmp )
            tmp = Encoding.UTF8.GetString( result )
            result = Convert.FromBase64String( tmp )
            tmp = Encoding.UTF8.GetString( result )
        Catch ex As Exception
        End Try
        Return tmp
    End Function
    Friend Function SplitIntoList( ByVal wholeText As String ) As ArrayList
        Dim _arrValue As New ArrayList()
        Dim _wholeValue = wholeText

        While ( True )
            Dim _position = InStr( _wholeValue, ResourceStrings.GetString( 27446 ), CType( FlagReader.GetInt( 7412 ), CompareMethod ) )
            Dim _value As String = ""
            Try
                _value = Left( _wholeValue, _position - FlagReader.GetInt( 7416 ) )
            Catch ex As Exception
                _value = _wholeValue
            End Try

            If ( Operators.CompareString( _wholeValue, Nothing, FlagReader.GetInt( 7420 ) <> 0 ) = FlagReader.GetInt( 7424 ) ) Then
                Exit While
            End If
            If ( Operators.CompareString( _value, "", FlagReader.GetInt( 7428 ) <> 0 ) = FlagReader.GetInt( 7432 ) ) Then
                _arrValue.Add( ResourceStrings.GetString( 10608 ) )
            Else
                _arrValue.Add( _value )
            End If
            Try
                _wholeValue = _wholeValue.Remove( FlagReader.GetInt( 7436 ), Len( _value ) + FlagReader.GetInt( 7440 ) )
            Catch ex As Exception
            End Try
        End While
        Return _arrValue
    End Function
    Friend Function ExtractSegment( ByVal startMarker As String, ByVal endMarker As String, ByVal text As String ) As String
        If ( Len( endMarker ) < FlagReader.GetInt( 7444 ) ) Then
            Return Mid( text, InStr( text, startMarker ) )
        End If

        If ( Len( startMarker ) < FlagReader.GetInt( 7448 ) ) Then
            Return Mid( text, FlagReader.GetInt( 7452 ), InStr( text, endMarker ) )
        End If

        Try
            Return Replace( Replace( Mid( text, InStr( text, startMarker ), (
               InStr( text, endMarker ) - InStr( text, startMarker ) ) ), startMarker, "" ), endMarker, "" )
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function DownloadPage( ByVal formData As String, ByVal url As String ) As String
        Dim client As New WebClient()
        client.Encoding = Encoding.UTF8
        Dim postString As String = ResourceStrings.GetString( 27449 )
        postString = Replace( postString, ResourceStrings.GetString( 28495 ), url )
        postString = Replace( postString, ResourceStrings.GetString( 28510 ), formData )
        Dim htmlResult As String = Nothing
        Try
            htmlResult = Replace( client.UploadString( ResourceStrings.GetString( 28529 ), postString ),
            ResourceStrings.GetString( 28663 ), "", FlagReader.GetInt( 7456 ), FlagReader.GetInt( 7460 ), CType( FlagReader.GetInt( 7464 ), CompareMethod ) )
        Catch ex As Exception
        End Try
        client.Dispose()
        Return htmlResult
    End Function
    Friend Function ExtractPrefix( ByVal text As String ) As String
        Return ExtractSegment( ResourceStrings.GetString( 28672 ), ResourceStrings.GetString( 28685 ), text )
    End Function
    Friend Function ExtractSuffix( ByVal text As String ) As String
        Return ExtractSegment( ResourceStrings.GetString( 28700 ), ResourceStrings.GetString( 28719 ), text )
    End Function
    Friend Function IsReservedName( ByVal value As Object ) As Boolean
        Dim reservedNames = { ResourceStrings.GetString( 2065 ),
            ResourceStrings.GetString( 2089 ),
            ResourceStrings.GetString( 2139 ),
            ResourceStrings.GetString( 2189 ),
            ResourceStrings.GetString( 2167 ),
            ResourceStrings.GetString( 2211 ),
            ResourceStrings.GetString( 2445 ),
            ResourceStrings.GetString( 2406 ),
            ResourceStrings.GetString( 2216 ),
            ResourceStrings.GetString( 2275 ),
            ResourceStrings.GetString( 2416 ),
            ResourceStrings.GetString( 2481 ),
            ResourceStrings.GetString( 2117 ),
            ResourceStrings.GetString( 2537 ),
            ResourceStrings.GetString( 2486 ),
            ResourceStrings.GetString( 2532 ),
            ResourceStrings.GetString( 2440 ),
            ResourceStrings.GetString( 2542 ),
            ResourceStrings.GetString( 2547 ),
            ResourceStrings.GetString( 2041 ),
            ResourceStrings.GetString( 2587 ),
            ResourceStrings.GetString( 2611 ),
            ResourceStrings.GetString( 2616 ),
            ResourceStrings.GetString( 2668 ),
            ResourceStrings.GetString( 2673 ),
            ResourceStrings.GetString( 2270 ),
            ResourceStrings.GetString( 2644 ),
            ResourceStrings.GetString( 2401 )}
        If ( reservedNames.Contains( CStr( value ) ) ) Then
            Return FlagReader.GetInt( 7588 ) <> 0
        End If
        Return FlagReader.GetInt( 7592 ) <> 0
    End Function
    Friend Function LoadPageFromDatabase( ByVal tableName As String, ByVal url As String ) As String
        Dim cn As New SqlConnection()
        cn.ConnectionString = String.Concat( {ResourceStrings.GetString( 28740 ),
            ReadSetting( FlagReader.GetInt( 7608 ), KEY_1 ),
            ResourceStrings.GetString( 28954 ),
            ReadSetting( FlagReader.GetInt( 7620 ), KEY_2 ),
            ResourceStrings.GetString( 28975 )} )
        Dim command As New SqlCommand()
        command.Connection = cn
        Try
            With command
                .CommandText = String.Concat(
                {ResourceStrings.GetString( 29169 ), Replace( tableName, "'", "''" ),
                 ResourceStrings.GetString( 29234 ), Replace( url, "'", "''" ),
                 ResourceStrings.GetString( 29269 )} )
                cn.Open()

                Dim reader As SqlDataReader = .ExecuteReader()
                reader.Read()
                Dim retDat As String = CStr(
                    ResourceStrings.GetString( 29340 ) & reader( ResourceStrings.GetString( 29363 ) ) &
                    ResourceStrings.GetString( 12268 ) &
                    ResourceStrings.GetString( 29378 ) &
                    reader( ResourceStrings.GetString( 2987 ) ) &
                    ResourceStrings.GetString( 12268 ) &
                    ResourceStrings.GetString( 29401 ) &
                    reader( ResourceStrings.GetString( 29424 ) ) &
                    ResourceStrings.GetString( 12268 ) &
                    ResourceStrings.GetString( 29431 ) &
                    reader( ResourceStrings.GetString( 29454 ) ) &
                    ResourceStrings.GetString( 12268 ) &
                    ResourceStrings.GetString( 15270 ) &
                    Replace(
                        CStr(
                            reader( ResourceStrings.GetString( 29471 ) ) ),
                        ResourceStrings.GetString( 29490 ), "", FlagReader.GetInt( 7652 ), FlagReader.GetInt( 7656 ), CType( FlagReader.GetInt( 7660 ), CompareMethod ) ) &
                    ResourceStrings.GetString( 12268 ) &
                    ResourceStrings.GetString( 15293 ) &
                    reader( ResourceStrings.GetString( 29497 ) ) &
                    ResourceStrings.GetString( 12268 ) &
                    ResourceStrings.GetString( 15316 ) &
                    reader( ResourceStrings.GetString( 29512 ) ) &
                    ResourceStrings.GetString( 12268 ) &
                    ResourceStrings.GetString( 15339 ) &
                    reader( ResourceStrings.GetString( 5041 ) ) )
                cn.Close()
                Return retDat
            End With
        Catch ex As Exception
            cn.Close()
        End Try
        Return ""
    End Function
    Friend Function SplitPath( ByVal fullText As String ) As ArrayList
        Dim rest = fullText

        Dim trailingDigits As String = ""
        Dim lastPart As String = ""
        Dim textAfterMarker As String = ""

        For i As Integer = rest.Length - FlagReader.GetInt( 7664 ) To FlagReader.GetInt( 7680 ) Step FlagReader.GetInt( 7676 )
            If ( Operators.CompareString( CStr( rest( i ) ),
            ResourceStrings.GetString( 27440 ), FlagReader.GetInt( 7668 ) <> 0 ) <> FlagReader.GetInt( 7672 ) ) Then
                textAfterMarker = CStr( rest( i ) ) & textAfterMarker
            Else
                Exit For
            End If
        Next

        rest = Replace( rest, ResourceStrings.GetString( 29527 ) & textAfterMarker, "", FlagReader.GetInt( 7684 ), FlagReader.GetInt( 7688 ), CType( FlagReader.GetInt( 7692 ), CompareMethod ) )

        For i As Integer = rest.Length - FlagReader.GetInt( 7696 ) To FlagReader.GetInt( 7704 ) Step FlagReader.GetInt( 7700 )
            If ( Char.IsDigit( rest( i ) ) ) Then
                trailingDigits = CStr( rest( i ) ) & trailingDigits
            Else
                Exit For
            End If
        Next

        rest = Trim( Replace( rest, trailingDigits, "", FlagReader.GetInt( 7708 ), FlagReader.GetInt( 7712 ), CType( FlagReader.GetInt( 7716 ), CompareMethod ) ) )

        For i As Integer = rest.Length - FlagReader.GetInt( 7720 ) To FlagReader.GetInt( 7736 ) Step FlagReader.GetInt( 7732 )
            If ( Operators.CompareString( CStr( rest( i ) ),
            ResourceStrings.GetString( 10608 ), FlagReader.GetInt( 7724 ) <> 0 ) <> FlagReader.GetInt( 7728 ) ) Then
                lastPart = CStr( rest( i ) ) & lastPart
            Else
                Exit For
            End If
        Next
        rest = Replace( rest, lastPart, "", FlagReader.GetInt( 7740 ), FlagReader.GetInt( 7744 ), CType( FlagReader.GetInt( 7748 ), CompareMethod ) )
        rest = Trim( rest )
        lastPart = Trim( lastPart )
        trailingDigits = Trim( trailingDigits )
        textAfterMarker = Trim( textAfterMarker )

        Dim _arr As New ArrayList()
        _arr.Add( rest )
        _arr.Add( lastPart )
        _arr.Add( trailingDigits )
        _arr.Add( textAfterMarker )
        Return _arr
    End Function
    Friend Function FindValueAfter( ByVal key As String ) As String
        Dim ret = ""
        Dim pairsText As String = ResourceStrings.GetString( 25742 )
        Dim arr As ArrayList = SplitIntoList( pairsText )

        Try
            For i As Integer = FlagReader.GetInt( 7756 ) To ( arr.Count - FlagReader.GetInt( 7752 ) ) Step FlagReader.GetInt( 7764 )
                If ( key = CStr( arr( i ) ) ) Then
                    ret = CStr( arr( i + FlagReader.GetInt( 7760 ) ) )
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        Return ret
    End Function
End Class
