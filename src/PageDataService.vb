#Region " -------------------- I M P O R T S -------------------- "
Imports System.Data.SqlClient
Imports System.Net
Imports System.Text
#End Region

Public NotInheritable Class PageDataService
#Region " -------------------- F I E L D S -------------------- "
    Private KEY_1 As String = ResourceStrings.GetString( 29532 )
    Private KEY_2 As String = ResourceStrings.GetString( 29814 )
#End Region
    Private Function b64_EncodeByDecimalToHexa( plainText As String ) As String
        b64_EncodeByDecimalToHexa = plainText

        Dim sb As StringBuilder = BuilderFactory.Invoke( b64_EncodeByDecimalToHexa )

        For i As Integer = FlagReader.GetInt( 7240 ) To ( Sentinel070.Apply( sb ) - FlagReader.GetInt( 7236 ) ) Step FlagReader.GetInt( 7316 )
            Dim temp As Char = Sentinel128.Apply( sb, i )
            If ( CharClassifier.Invoke( temp ) ) Then

                If ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27410 ), FlagReader.GetInt( 7244 ) <> 0 ) = FlagReader.GetInt( 7248 ) ) Then
                    Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7252 ) ) )
                ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27413 ), FlagReader.GetInt( 7256 ) <> 0 ) = FlagReader.GetInt( 7260 ) ) Then
                    Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7264 ) ) )
                ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27416 ), FlagReader.GetInt( 7268 ) <> 0 ) = FlagReader.GetInt( 7272 ) ) Then
                    Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7276 ) ) )
                ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27419 ), FlagReader.GetInt( 7280 ) <> 0 ) = FlagReader.GetInt( 7284 ) ) Then
                    Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7288 ) ) )
                ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27422 ), FlagReader.GetInt( 7292 ) <> 0 ) = FlagReader.GetInt( 7296 ) ) Then
                    Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7300 ) ) )
                ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27425 ), FlagReader.GetInt( 7304 ) <> 0 ) = FlagReader.GetInt( 7308 ) ) Then
                    Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7312 ) ) )
                End If
            End If
        Next i

        b64_EncodeByDecimalToHexa = SharedHolder27.Apply( sb )
        Return b64_EncodeByDecimalToHexa
    End Function
    Private Function b64_DecodeByDecimalToHexa( encodedText As String ) As String
        b64_DecodeByDecimalToHexa = encodedText

        Dim sb As StringBuilder = BuilderFactory.Invoke( b64_DecodeByDecimalToHexa )

        For i As Integer = FlagReader.GetInt( 7324 ) To ( Sentinel070.Apply( sb ) - FlagReader.GetInt( 7320 ) ) Step FlagReader.GetInt( 7400 )
            Dim temp As Char = Sentinel128.Apply( sb, i )

            If ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27428 ), FlagReader.GetInt( 7328 ) <> 0 ) = FlagReader.GetInt( 7332 ) ) Then
                Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7336 ) ) )
            ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27431 ), FlagReader.GetInt( 7340 ) <> 0 ) = FlagReader.GetInt( 7344 ) ) Then
                Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7348 ) ) )
            ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27434 ), FlagReader.GetInt( 7352 ) <> 0 ) = FlagReader.GetInt( 7356 ) ) Then
                Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7360 ) ) )
            ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27437 ), FlagReader.GetInt( 7364 ) <> 0 ) = FlagReader.GetInt( 7368 ) ) Then
                Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7372 ) ) )
            ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27440 ), FlagReader.GetInt( 7376 ) <> 0 ) = FlagReader.GetInt( 7380 ) ) Then
                Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7384 ) ) )
            ElseIf ( CharCounter.Invoke( StringNormalizer.Invoke( temp ),
                ResourceStrings.GetString( 27443 ), FlagReader.GetInt( 7388 ) <> 0 ) = FlagReader.GetInt( 7392 ) ) Then
                Sentinel052.Apply( sb, i, ChrW( FlagReader.GetInt( 7396 ) ) )
            End If
        Next i
        b64_DecodeByDecimalToHexa = SharedHolder27.Apply( sb )
        Return b64_DecodeByDecimalToHexa
    End Function
    Friend Function ReadSetting( ByVal mode As Integer, ByVal value As String ) As String
        If ( mode = FlagReader.GetInt( 7404 ) ) Then
            ReadSetting = b64_EncodeByDecimalToHexa( SharedHolder17.Invoke( EncryptRounds( value ) ) )
            Return ReadSetting
        ElseIf ( mode = FlagReader.GetInt( 7408 ) ) Then
            ReadSetting = SharedHolder17.Invoke( DecryptRounds( b64_DecodeByDecimalToHexa( value ) ) )
            Return ReadSetting
        End If
        Return ""
    End Function
    Private Function EncryptRounds( ByVal value As String ) As Object
        Dim result As Byte() = Nothing
        Dim tmp As String = ""
        result = CryptoTransform.Apply( SharedHolder51.Invoke(), value )
        tmp = Sentinel054.Invoke( result )
        result = CryptoTransform.Apply( SharedHolder51.Invoke(), tmp )
        tmp = Sentinel054.Invoke( result )
        result = CryptoTransform.Apply( SharedHolder51.Invoke(), tmp )
        tmp = Sentinel054.Invoke( result )
        result = CryptoTransform.Apply( SharedHolder51.Invoke(), tmp )
        tmp = Sentinel054.Invoke( result )
        tmp = Sentinel054.Invoke( result )
        result = CryptoTransform.Apply( SharedHolder51.Invoke(), tmp )
        tmp = Sentinel054.Invoke( result )
        Return tmp
    End Function
    Private Function DecryptRounds( ByVal value As String ) As Object
        Dim tmp As String = value
        Try
            Dim result As Byte() = Sentinel020.Invoke( tmp )
            tmp = CryptoTransformAlt.Apply( SharedHolder51.Invoke(), result )
            result = Sentinel020.Invoke( tmp )
            tmp = CryptoTransformAlt.Apply( SharedHolder51.Invoke(), result )
            result = Sentinel020.Invoke( tmp )
            tmp = CryptoTransformAlt.Apply( SharedHolder51.Invoke(), result )
            result = Sentinel020.Invoke( tmp )
            tmp = CryptoTransformAlt.Apply( SharedHolder51.Invoke(), result )
            result = Sentinel020.Invoke( tmp )
            tmp = CryptoTransformAlt.Apply( SharedHolder51.Invoke(), result )
        Catch ex As Exception
            ExceptionLogger.Invoke( ex )
            ErrorReporter.Invoke()
        End Try
        Return tmp
    End Function
    Friend Function SplitIntoList( ByVal wholeText As String ) As Object
        Dim result = ListFactory.Invoke()
        Sentinel066.Apply( result )
        Dim _arrValue = ListFactory.Invoke()
        Sentinel066.Apply( _arrValue )
        Dim _wholeValue = wholeText

        While ( True )
            Dim _position = PositionFinder.Invoke( _wholeValue, ResourceStrings.GetString( 27446 ), CType( FlagReader.GetInt( 7412 ), CompareMethod ) )
            Dim _value As String = ""
            Try
                _value = LeftPartReader.Invoke( _wholeValue, _position - FlagReader.GetInt( 7416 ) )
            Catch ex As Exception
                ExceptionLogger.Invoke( ex )
                _value = _wholeValue
                ErrorReporter.Invoke()
            End Try

            If ( CharCounter.Invoke( _wholeValue, Nothing, FlagReader.GetInt( 7420 ) <> 0 ) = FlagReader.GetInt( 7424 ) ) Then
                Exit While
            End If
            If ( CharCounter.Invoke( _value, "", FlagReader.GetInt( 7428 ) <> 0 ) = FlagReader.GetInt( 7432 ) ) Then
                Dim added = Sentinel025.Apply( _arrValue, ResourceStrings.GetString( 10608 ) )
            Else
                Sentinel025.Apply( _arrValue, _value )
            End If
            Try
                _wholeValue = MidPartReader.Apply( _wholeValue, FlagReader.GetInt( 7436 ), Sentinel069.Apply( _value ) + FlagReader.GetInt( 7440 ) )
            Catch ex As Exception
                ExceptionLogger.Invoke( ex )
                ErrorReporter.Invoke()
            End Try
        End While
        Return _arrValue
    End Function
    Friend Function ExtractSegment( ByVal startMarker As String, ByVal endMarker As String, ByVal text As String ) As String
        If ( Sentinel069.Apply( endMarker ) < FlagReader.GetInt( 7444 ) ) Then
            ExtractSegment = Sentinel109.Apply( text, LengthHelper.Apply( text, startMarker ) )
            Return ExtractSegment
        End If

        If ( Sentinel069.Apply( startMarker ) < FlagReader.GetInt( 7448 ) ) Then
            ExtractSegment = Sentinel017.Apply( text, FlagReader.GetInt( 7452 ), LengthHelper.Apply( text, endMarker ) )
            Return ExtractSegment
        End If

        Try
            ExtractSegment = StringJoiner.Apply( StringJoiner.Apply( Sentinel017.Apply( text, LengthHelper.Apply( text, startMarker ), (
               LengthHelper.Apply( text, endMarker ) - LengthHelper.Apply( text, startMarker ) ) ), startMarker, "" ), endMarker, "" )
        Catch ex As Exception
            ExceptionLogger.Invoke( ex )
            ExtractSegment = ""
            ErrorReporter.Invoke()
        End Try

        Return ExtractSegment
    End Function

    Public Function DownloadPage( ByVal formData As String, ByVal url As String ) As String
        Dim client As WebClient = Sentinel110.Invoke()
        Sentinel001.Apply( client, SharedHolder51.Invoke() )
        Dim postString As String = ResourceStrings.GetString( 27449 )
        postString = StringJoiner.Apply( postString, ResourceStrings.GetString( 28495 ), url )
        postString = StringJoiner.Apply( postString, ResourceStrings.GetString( 28510 ), formData )
        Dim htmlResult As String = Nothing
        Try
            htmlResult = SharedHolder44.Invoke( UploadHelper.Apply( client, ResourceStrings.GetString( 28529 ), postString ),
            ResourceStrings.GetString( 28663 ), "", FlagReader.GetInt( 7456 ), FlagReader.GetInt( 7460 ), CType( FlagReader.GetInt( 7464 ), CompareMethod ) )
        Catch ex As Exception
            ExceptionLogger.Invoke( ex )
            ErrorReporter.Invoke()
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
        Dim _Colors = { ResourceStrings.GetString( 2065 ),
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
        If ( _Colors.Contains( SharedHolder17.Invoke( value ) ) ) Then
            Return FlagReader.GetInt( 7588 ) <> 0
        End If
        Return FlagReader.GetInt( 7592 ) <> 0
    End Function
    Friend Function LoadPageFromDatabase( ByVal tableName As String, ByVal url As String ) As String
        Dim cn = SqlConnectionFactory.Invoke()
        ConnectionStringSetter.Apply( cn, Sentinel086.Invoke( {ResourceStrings.GetString( 28740 ),
            ReadSetting( FlagReader.GetInt( 7608 ), KEY_1 ),
            ResourceStrings.GetString( 28954 ),
            ReadSetting( FlagReader.GetInt( 7620 ), KEY_2 ),
            ResourceStrings.GetString( 28975 )} ) )
        Dim command As SqlCommand = SqlCommandFactory.Invoke()
        CommandConnectionSetter.Apply( command, cn )
        Try
            With command
                Sentinel103.Apply( command, Sentinel086.Invoke(
                {ResourceStrings.GetString( 29169 ), Replace( tableName, "'", "''" ),
                 ResourceStrings.GetString( 29234 ), Replace( url, "'", "''" ),
                 ResourceStrings.GetString( 29269 )} ) )
                SharedHolder01.Apply( cn )

                Dim loadDeta As SqlDataReader = Sentinel004.Apply( command )
                Dim bHasValue As Boolean = Sentinel101.Apply( loadDeta )
                Dim retDat As String = ""
                retDat = SharedHolder17.Invoke(
                    SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke(
                    SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke(
                    SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke(
                    SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke( SharedHolder62.Invoke(
                        ResourceStrings.GetString( 29340 ), Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 29363 ) ) ),
                        ResourceStrings.GetString( 12268 ) ),
                        ResourceStrings.GetString( 29378 ) ),
                        Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 2987 ) ) ),
                        ResourceStrings.GetString( 12268 ) ),
                        ResourceStrings.GetString( 29401 ) ),
                        Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 29424 ) ) ),
                        ResourceStrings.GetString( 12268 ) ),
                        ResourceStrings.GetString( 29431 ) ),
                        Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 29454 ) ) ),
                        ResourceStrings.GetString( 12268 ) ),
                        ResourceStrings.GetString( 15270 ) ),
                        SharedHolder44.Invoke(
                            SharedHolder17.Invoke(
                                Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 29471 ) ) ),
                            ResourceStrings.GetString( 29490 ), "", FlagReader.GetInt( 7652 ), FlagReader.GetInt( 7656 ), CType( FlagReader.GetInt( 7660 ), CompareMethod ) ) ),
                        ResourceStrings.GetString( 12268 ) ),
                        ResourceStrings.GetString( 15293 ) ),
                        Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 29497 ) ) ),
                        ResourceStrings.GetString( 12268 ) ),
                        ResourceStrings.GetString( 15316 ) ),
                        Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 29512 ) ) ),
                        ResourceStrings.GetString( 12268 ) ),
                        ResourceStrings.GetString( 15339 ) ),
                        Sentinel080.Apply( loadDeta, ResourceStrings.GetString( 5041 ) ) ) )
                ConnectionCloser.Apply( cn )
                Return retDat
            End With
        Catch ex As Exception
            ExceptionLogger.Invoke( ex )
            ConnectionCloser.Apply( cn )
            ErrorReporter.Invoke()
        End Try
        Return ""
    End Function
    Friend Function SplitPath( ByVal fullText As String ) As ArrayList
        Dim _retArr As ArrayList = Nothing
        Dim constr = fullText

        Dim resultString As String = ""
        Dim resultString2 As String = ""
        Dim resultString3 As String = ""

        For i As Integer = constr.Count - FlagReader.GetInt( 7664 ) To FlagReader.GetInt( 7680 ) Step FlagReader.GetInt( 7676 )
            If ( CharCounter.Invoke( StringNormalizer.Invoke( SubstringProvider.Apply( constr, i ) ),
            ResourceStrings.GetString( 27440 ), FlagReader.GetInt( 7668 ) <> 0 ) <> FlagReader.GetInt( 7672 ) ) Then
                resultString3 = StringAppender.Invoke( StringNormalizer.Invoke( SubstringProvider.Apply( constr, i ) ), resultString3 )
            Else
                Exit For
            End If
        Next

        constr = SharedHolder44.Invoke( constr, StringAppender.Invoke( ResourceStrings.GetString( 29527 ), resultString3 ), "", FlagReader.GetInt( 7684 ), FlagReader.GetInt( 7688 ), CType( FlagReader.GetInt( 7692 ), CompareMethod ) )

        For i As Integer = constr.Count - FlagReader.GetInt( 7696 ) To FlagReader.GetInt( 7704 ) Step FlagReader.GetInt( 7700 )
            If ( Sentinel037.Invoke( SubstringProvider.Apply( constr, i ) ) ) Then
                resultString = StringAppender.Invoke( StringNormalizer.Invoke( SubstringProvider.Apply( constr, i ) ), resultString )
            Else
                Exit For
            End If
        Next

        constr = TextConverter.Invoke( SharedHolder44.Invoke( constr, resultString, "", FlagReader.GetInt( 7708 ), FlagReader.GetInt( 7712 ), CType( FlagReader.GetInt( 7716 ), CompareMethod ) ) )

        For i As Integer = constr.Count - FlagReader.GetInt( 7720 ) To FlagReader.GetInt( 7736 ) Step FlagReader.GetInt( 7732 )
            If ( CharCounter.Invoke( StringNormalizer.Invoke( SubstringProvider.Apply( constr, i ) ),
            ResourceStrings.GetString( 10608 ), FlagReader.GetInt( 7724 ) <> 0 ) <> FlagReader.GetInt( 7728 ) ) Then
                resultString2 = StringAppender.Invoke( StringNormalizer.Invoke( SubstringProvider.Apply( constr, i ) ), resultString2 )
            Else
                Exit For
            End If
        Next
        constr = SharedHolder44.Invoke( constr, resultString2, "", FlagReader.GetInt( 7740 ), FlagReader.GetInt( 7744 ), CType( FlagReader.GetInt( 7748 ), CompareMethod ) )
        constr = TextConverter.Invoke( constr )
        resultString2 = TextConverter.Invoke( resultString2 )
        resultString = TextConverter.Invoke( resultString )
        resultString3 = TextConverter.Invoke( resultString3 )

        Dim _arr = ListFactory.Invoke()
        Sentinel066.Apply( _arr )
        Dim rs = Sentinel025.Apply( _arr, constr )
        Dim rs2 = Sentinel025.Apply( _arr, resultString2 )
        Sentinel025.Apply( _arr, resultString )
        Dim rs4 = Sentinel025.Apply( _arr, resultString3 )
        _retArr = _arr
        Return _retArr
    End Function
    Friend Function FindValueAfter( ByVal key As String ) As String
        Dim ret = ""
        Dim sql As String = ResourceStrings.GetString( 25742 )
        Dim arr = ListFactory.Invoke()
        Sentinel066.Apply( arr )
        arr = CType( SplitIntoList( sql ), ArrayList )

        Try
            For i As Integer = FlagReader.GetInt( 7756 ) To ( SharedHolder09.Apply( arr ) - FlagReader.GetInt( 7752 ) ) Step FlagReader.GetInt( 7764 )
                If ( ComparisonChecker.Apply( key, SharedHolder17.Invoke( SharedHolder26.Apply( arr, i ) ) ) ) Then
                    ret = SharedHolder17.Invoke( SharedHolder26.Apply( arr, i + FlagReader.GetInt( 7760 ) ) )
                    Exit For
                End If
            Next
        Catch ex As Exception
            ExceptionLogger.Invoke( ex )
            ErrorReporter.Invoke()
        End Try
        Return ret
    End Function
End Class
