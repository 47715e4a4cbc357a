' Reads title, artist, album, genre, length and bitrate from .wma and .mp3 files. WMAID3Tag parses
' the ASF header itself when it is constructed. AudioFile takes size and date from FileInfo, then
' picks a tag reader by extension: WMAID3Tag plus MetadataEditor for .wma, and UltraID3 for .mp3.
' ConvertSeconds formats the lengths. AnyError marks files that are unsupported or unreadable, or
' whose title, artist and album are all blank.
Imports System.IO
Imports Microsoft.Samples.MediaCatalog
Imports HundredMilesSoftware.UltraID3Lib

Module Tag
    Public Class WMAID3Tag
        '-- Public Properties
        Public title As String
        Public artist As String
        Public album As String
        Public genre As String
        Public copyright As String
        Public description As String
        Public rating As String
        Public year As Integer
        Public track As Integer
        '-- Private Members
        Private stream As FileStream
        Private br As BinaryReader
        ''' <summary>
        ''' attrs maps each extended attribute name to a value record, and attrValues holds the
        ''' decoded values in read order, found through that record's index.
        ''' </summary>
        Private attrs As Hashtable
        Private attrValues As ArrayList
        Private hdrGUID, contentGUID, extendedContentGUID As Guid
        ''' <summary>
        ''' Pairs an attribute's type code (0 to 5) with its position in attrValues.
        ''' </summary>
        Private Structure value
            Public dataType As Short
            Public index As Integer
        End Structure

        '-- reads the ASF Header Object; a file that does not start with one throws
        Public Sub New(ByVal filename As String)
            ' The first 16 bytes of the file must equal hdrGUID; objects matching the other two
            ' are handed to the block readers.
            hdrGUID = New Guid("75B22630-668E-11CF-A6D9-00AA0062CE6C")
            contentGUID = New Guid("75B22633-668E-11CF-A6D9-00AA0062CE6C")
            extendedContentGUID = New Guid("D2D0A440-E307-11D2-97F0-00A0C95EA850")
            attrs = New Hashtable
            attrValues = New ArrayList
            stream = New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.Read)
            br = New BinaryReader(stream)
            Try
                If (New Guid(br.ReadBytes(16)) <> hdrGUID) Then
                    Throw New Exception("Not an ASF file: " & filename)
                End If
                ' Header size (QWORD), number of header objects (DWORD), two reserved bytes.
                br.ReadInt64()
                Dim numberOfObjects As Integer = br.ReadInt32()
                br.ReadBytes(2)
                ' Each object is a GUID, its size (counting these 24 bytes), then its body.
                For i As Integer = 0 To numberOfObjects - 1
                    Dim objectGUID As New Guid(br.ReadBytes(16))
                    ' Position is read before the size, so it points just past the GUID;
                    ' subtracting 16 gives the object's start, and adding its size gives the next
                    ' object. For example, an object at 30 with size 100 yields 46 - 16 + 100 =
                    ' 130.
                    Dim nextObject As Long = stream.Position - 16 + br.ReadInt64()
                    If (objectGUID = contentGUID) Then
                        processContentBlock()
                    ElseIf (objectGUID = extendedContentGUID) Then
                        processExtendedContentBlock()
                    End If
                    ' Seeking to the computed offset skips objects that have no reader and any
                    ' bytes a reader left unread.
                    stream.Seek(nextObject, SeekOrigin.Begin)
                Next i
                ' These come only from the extended block; if it is absent, both are empty
                ' strings.
                album = getStringAttribute("WM/AlbumTitle")
                genre = getStringAttribute("WM/Genre")
            Finally
                ' Closing the reader also closes the file stream, so the instance cannot read any
                ' more after construction.
                br.Close()
            End Try
        End Sub

        '-- reads a Unicode string (UTF-16)
        Private Function readUnicodeString(ByVal len As Short) As String
            ' len counts characters including the terminator; the array holds len - 1 of them and
            ' the terminator is read and discarded afterwards. With len 6, five characters are
            ' kept.
            Dim ch(len - 2) As Char
            Dim i As Integer
            Dim nullTerminator As Short
            For i = 0 To len - 2
                nullTerminator = br.ReadInt16()
                ch(i) = ChrW(nullTerminator)
            Next
            nullTerminator = br.ReadInt16()

            Return New String(ch)
        End Function

        '-- reads a Unicode string (UTF-16)
        Private Function readUnicodeString() As String
            Dim len As Short
            ' The prefix is a byte count, halved into characters; 14 bytes gives 7, that is 6
            ' characters plus the terminator.
            len = br.ReadInt16()
            len = len / 2
            Return readUnicodeString(len)
        End Function

        '-- read the Extened Content Description Object
        Private Sub processExtendedContentBlock()
            Dim valueLength As Short
            Dim dataType As Short
            Dim index As Integer
            Dim booleanValue As Boolean
            Dim int32Value As Integer
            Dim byteArrayValue() As Byte
            Dim longValue As Long
            Dim atb As String
            Dim stringValue As String
            Dim numberOfAttributes As Short
            numberOfAttributes = br.ReadInt16()
            Dim v As value
            For i As Integer = 0 To numberOfAttributes - 1
                ' Each attribute is a length-prefixed name, a 16-bit type code, then a value whose
                ' layout depends on that code.
                atb = readUnicodeString()
                dataType = br.ReadInt16()
                Select Case dataType
                    Case 0 '-- Unicode string
                        stringValue = readUnicodeString()
                        v.dataType = 0
                        v.index = index
                        ' Hashtable.Add throws on a repeated name, which ends the whole parse with
                        ' an exception.
                        attrs.Add(atb, v)
                        attrValues.Add(stringValue)
                        index += 1
                    Case 1 '-- BYTE array
                        valueLength = br.ReadInt16()
                        byteArrayValue = br.ReadBytes(valueLength)
                        v.dataType = 1
                        v.index = index
                        attrs.Add(atb, v)
                        attrValues.Add(byteArrayValue)
                        index += 1
                    Case 2 '-- BOOL
                        ' For types 2 to 5 the value length is read but not used; the value is
                        ' read at a fixed width: 4 bytes for BOOL and DWORD, 8 for QWORD, 2 for
                        ' WORD.
                        valueLength = br.ReadInt16()
                        int32Value = br.ReadInt32()
                        ' Any nonzero 32-bit value counts as True.
                        If (int32Value = 0) Then
                            booleanValue = False
                        Else
                            booleanValue = True
                        End If
                        v.dataType = 2
                        v.index = index
                        attrs.Add(atb, v)
                        attrValues.Add(booleanValue)
                        index += 1
                    Case 3 '-- DWORD
                        valueLength = br.ReadInt16()
                        int32Value = br.ReadInt32()
                        v.dataType = 3
                        v.index = index
                        attrs.Add(atb, v)
                        attrValues.Add(int32Value)
                        index += 1
                    Case 4 '-- QWORD
                        valueLength = br.ReadInt16()
                        longValue = br.ReadInt64()
                        v.dataType = 4
                        v.index = index
                        attrs.Add(atb, v)
                        attrValues.Add(longValue)
                        index += 1
                    Case 5 '-- WORD
                        valueLength = br.ReadInt16()
                        Dim wordValue As Short
                        wordValue = br.ReadInt16()
                        v.dataType = 5
                        v.index = index
                        attrs.Add(atb, v)
                        attrValues.Add(wordValue)
                        index += 1
                    Case Else
                        ' The exception leaves the constructor, where AudioFile catches it and
                        ' sets AnyError.
                        Throw New Exception("Bad value for datatype in Extended Content Block. Value = " & CStr(dataType))
                End Select
            Next i
        End Sub

        '-- Read the Content Description Object
        Private Sub processContentBlock()
            Dim len As Short
            Dim titleLength As Short
            Dim authorLength As Short
            Dim copyrightLength As Short
            Dim descriptionLength As Short
            Dim ratingLength As Short
            ' All five byte lengths come first and the strings follow in the same order, so every
            ' length must be read before any string.
            titleLength = br.ReadInt16()
            authorLength = br.ReadInt16()
            copyrightLength = br.ReadInt16()
            descriptionLength = br.ReadInt16()
            ratingLength = br.ReadInt16()
            ' A zero length leaves the field Nothing. A 10-byte title becomes len 5, which is four
            ' characters.
            If (titleLength > 0) Then
                len = titleLength / 2
                title = readUnicodeString(len)
            End If
            If (authorLength > 0) Then
                len = authorLength / 2
                artist = readUnicodeString(len)
            End If
            If (copyrightLength > 0) Then
                len = copyrightLength / 2
                copyright = readUnicodeString(len)
            End If
            If (descriptionLength > 0) Then
                len = descriptionLength / 2
                description = readUnicodeString(len)
            End If
            If (ratingLength > 0) Then
                len = ratingLength / 2
                rating = readUnicodeString(len)
            End If
        End Sub

        Public Function getStringAttribute(ByVal name As String) As String
            ' An absent name or a non-string value both return an empty string; the lookup uses
            ' the Hashtable's default case-sensitive comparison.
            If (Not attrs.Contains(name)) Then
                Return ""
            End If
            Dim v As value = CType(attrs.Item(name), value)
            If (v.dataType <> 0) Then
                Return ""
            Else
                Return CStr(attrValues.Item(v.index))
            End If
        End Function

    End Class 'WMAID3Tag

    ''' <summary>
    ''' Splits seconds into hours, minutes and seconds with floor division. For example, 3725 gives
    ''' "01:02:05", and 125 gives "02:05".
    ''' </summary>
    Private Function ConvertSeconds(ByVal sec As Integer) As String
        Dim min As Integer
        min = Int(sec / 60)
        sec = sec Mod 60
        Dim Hours As Integer
        Hours = Int(min / 60)
        min = min Mod 60

        Dim secStr As String
        Dim minStr As String
        Dim HoursStr As String

        If sec > 9 Then
            secStr = sec.ToString()
        Else
            secStr = "0" & sec.ToString()
        End If
        If min > 9 Then
            minStr = min.ToString()
        Else
            minStr = "0" & min.ToString()
        End If
        If Hours > 9 Then
            HoursStr = Hours.ToString()
        Else
            HoursStr = "0" & Hours.ToString()
        End If
        ' The hour part appears only when it is nonzero, so lengths under an hour read as mm:ss.
        If Hours > 0 Then
            Return HoursStr & ":" & minStr & ":" & secStr
        End If
        Return minStr & ":" & secStr
    End Function


    ''' <summary>
    ''' Holds one file's details, all filled by the constructor. Only AnyError and isDuplicate can
    ''' be changed afterwards.
    ''' </summary>
    Public Class AudioFile
        Private myArtist As String = ""
        Private myTitle As String = ""
        Private myName As String = ""
        Private myGenre As String = ""
        Private myAlbum As String = ""
        Private myLength As String = ""
        Private myTotalSeconds As Integer = 0
        Private myType As String = ""
        Private myFullPath As String = ""
        Private myAnyError As Boolean = False
        Private myDuplicate As Boolean = False
        Private myFileSize As Integer = 0
        Private myLastModified As Date
        Private myBitrate As Integer = 0

        Public ReadOnly Property Artist() As String
            Get
                ' Replaces Nothing with an empty string on first read, since a tag reader may
                ' leave the field unset.
                If myArtist Is Nothing Then
                    myArtist = ""
                End If
                Return myArtist
            End Get
        End Property
        Public ReadOnly Property Title() As String
            Get
                If myTitle Is Nothing Then
                    myTitle = ""
                End If

                Return myTitle
            End Get
        End Property
        Public ReadOnly Property Name() As String
            Get
                Return myName
            End Get
        End Property
        Public ReadOnly Property Genre() As String
            Get
                If myGenre Is Nothing Then
                    myGenre = ""
                End If

                Return myGenre
            End Get
        End Property
        Public ReadOnly Property Album() As String
            Get
                If myAlbum Is Nothing Then
                    myAlbum = ""
                End If

                Return myAlbum
            End Get
        End Property

        Public ReadOnly Property Length() As String
            Get
                Return myLength

            End Get
        End Property

        Public ReadOnly Property TotalSeconds() As Integer
            Get
                Return myTotalSeconds

            End Get
        End Property

        Public ReadOnly Property Type() As String
            Get
                Return myType

            End Get
        End Property
        Public ReadOnly Property FullPath() As String
            Get
                Return myFullPath

            End Get
        End Property
        Public Property AnyError() As Boolean
            Get
                Return myAnyError

            End Get
            Set(ByVal Value As Boolean)
                myAnyError = Value
            End Set
        End Property

        Public ReadOnly Property FileSize() As Integer
            Get
                Return myFileSize

            End Get
        End Property

        Public ReadOnly Property LastModified() As Date
            Get
                Return myLastModified

            End Get
        End Property

        Public Property isDuplicate() As Boolean
            Get
                Return myDuplicate
            End Get
            Set(ByVal Value As Boolean)
                myDuplicate = Value
            End Set
        End Property
        Public ReadOnly Property Bitrate() As Integer
            Get
                Return myBitrate
            End Get
        End Property


        Public Sub New(ByVal filename As String, ByVal checkTitle As Boolean, ByVal checkArtist As Boolean, ByVal checkAlbumTitle As Boolean, ByVal checkTimeDiff As Boolean)
            ' File details are taken before any tag is read, so even a flagged file reports its
            ' path, name, type, size and date.
            Dim fi As New IO.FileInfo(filename)
            myFullPath = fi.FullName
            ' Only the last extension is dropped; a file name with no dot is kept whole.
            myName = IO.Path.GetFileNameWithoutExtension(fi.Name)
            myType = fi.Extension
            myFileSize = fi.Length
            myLastModified = fi.LastWriteTime

            ' LCase makes the match case-insensitive, so ".WMA" and ".wma" are handled alike.
            Select Case LCase(fi.Extension)
                Case ".wma"
                    Dim wma As WMAID3Tag
                    Try
                        wma = New WMAID3Tag(filename)
                    Catch ex As Exception
                        ' A header that fails to parse flags the file and returns, leaving the tag
                        ' fields empty, Length "" and TotalSeconds 0.
                        myAnyError = True
                        Exit Sub
                    End Try

                    ' Exceptions from here on are ignored without setting AnyError, so fields
                    ' assigned before the failure keep their values.
                    Try
                        ' A title or artist that the header leaves out stays Nothing, which the
                        ' getters turn into an empty string.
                        myTitle = wma.title
                        myArtist = wma.artist

                        myAlbum = wma.album
                        myGenre = wma.genre

                        ' Concatenation treats Nothing as an empty string; all three being blank
                        ' flags the file even though the read succeeded.
                        If (myTitle & myArtist & myAlbum).Trim = "" Then
                            myAnyError = True
                        End If

                        Dim Info As New MetadataEditor(filename)

                        If Info.GetAttributeByName("Duration") > 0 Then
                            ' Dividing by 10,000,000 turns the attribute into seconds;
                            ' 1,800,000,000 gives 180 and the length "03:00".
                            myTotalSeconds = Info.GetAttributeByName("Duration") / 10000000
                            myLength = ConvertSeconds(Info.GetAttributeByName("Duration") / 10000000)
                        Else
                            myTotalSeconds = 0
                            myLength = "-"
                        End If

                        ' Int floors the division, so 128500 gives 128.
                        myBitrate = Int(Info.GetAttributeByName("Bitrate") / 1000)
                        Info.Dispose()
                    Catch ex As Exception

                    End Try

                Case ".mp3"
                    Dim mp3ID3 As New UltraID3
                    Try
                        mp3ID3.Read(filename)
                        myTitle = mp3ID3.Title
                        myArtist = mp3ID3.Artist

                        myAlbum = mp3ID3.Album
                        myGenre = mp3ID3.Genre


                        If (myTitle & myArtist & myAlbum).Trim = "" Then
                            myAnyError = True
                        End If
                        myBitrate = mp3ID3.FirstMPEGFrameInfo.Bitrate
                        ' The length in seconds comes from the first MPEG frame's information; the
                        ' Double result is converted to Integer on assignment.
                        myTotalSeconds = mp3ID3.FirstMPEGFrameInfo.Duration.Duration.TotalSeconds()
                        With mp3ID3.FirstMPEGFrameInfo.Duration
                            ' TotalHours is fractional, so any positive duration goes through
                            ' ConvertSeconds; only a zero length uses the duration's own text.
                            If .TotalHours > 0 Then
                                myLength = ConvertSeconds(myTotalSeconds)
                            Else
                                myLength = .ToString
                            End If
                        End With

                    Catch ex As Exception
                        ' MP3 read errors are shown to the user and flag the file.
                        MsgBox(ex.Message)
                        myAnyError = True
                    End Try
                Case Else
                    ' Any other extension is flagged, with only the file details filled.
                    myAnyError = True
            End Select

        End Sub

    End Class

End Module
