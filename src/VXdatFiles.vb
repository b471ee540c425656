' Keeps a text file as an in-memory list of lines for reading, editing and rewriting. DataFileName
' must be set before OpenDatFile, which loads the file's lines, or CreateFile, which writes the
' list back over that file. The accessors read whole lines or fixed-width fields, and
' UpdateListLine replaces a line in place. FlagSaveRequired is only stored here and is never
' changed by these methods.
Imports System.IO

Public Class VXdatFiles

    ''' <summary>
    ''' Set by the default property before it indexes the list, so it holds the requested index even
    ''' when that read throws.
    ''' </summary>
    Public LastGotListLine As Integer

    Private fDatFile As New List(Of String)
    Private fFileName As String = ""
    Private fSaveRequired As Boolean = False

    Public Property DataFileName() As String
        Get
            Return fFileName
        End Get
        Set(ByVal value As String)
            fFileName = value
        End Set
    End Property

    Public Property FlagSaveRequired() As Boolean
        Get
            Return fSaveRequired
        End Get
        Set(ByVal value As Boolean)
            fSaveRequired = value
        End Set
    End Property

    ''' <summary>
    ''' Default property, so instance(i) returns line i. An out-of-range index throws here, unlike
    ''' the substring helpers.
    ''' </summary>
    Default Public ReadOnly Property GetListLine(ByVal LineToGet As Integer) As String
        Get
            Me.LastGotListLine = LineToGet
            Return fDatFile(LineToGet)
        End Get
    End Property

    Public Function GetSubString(ByVal FromLine As Integer, ByVal FromPosition As Integer, ByVal LineLength As Integer) As String
        Dim strToGet As String
        ' Any failure, such as a bad line index or a field running past the line's end, gives
        ' LineLength spaces. For example, on "ABCDE" with position 3 and length 4, Substring
        ' throws and "    " is returned.
        Try
            strToGet = fDatFile(FromLine).Substring(FromPosition, LineLength)
        Catch ex As Exception
            strToGet = Space(LineLength)
        End Try
        Return strToGet
    End Function

    Public Function GetSubStringToEnd(ByVal FromLine As Integer, ByVal FromPosition As Integer) As String
        Dim strToGet As String
        Try
            strToGet = fDatFile(FromLine)
            ' A position equal to the length gives "". For example, "ABCDE" from position 2 gives
            ' "CDE". A larger position, or a bad line index, also gives "".
            If strToGet.Length >= FromPosition Then
                strToGet = fDatFile(FromLine).Substring(FromPosition)
            Else
                strToGet = ""
            End If
        Catch ex As Exception
            strToGet = ""
        End Try
        Return strToGet
    End Function

    Public Sub clearListForDatFile()
        fDatFile.Clear()
    End Sub

    Public Sub AddToListFordatFile(ByVal lineToAdd As String)
        fDatFile.Add(lineToAdd)
    End Sub

    Public Sub UpdateListLine(ByVal updatedLine As String, ByVal lineToUpdate As Integer)
        ' An invalid index is silently ignored, and no line is added.
        Try
            fDatFile(lineToUpdate) = updatedLine
        Catch ex As Exception
        End Try
    End Sub

    Public Function CreateFile() As Boolean
        Dim datFile As FileStream = Nothing
        Dim datFileStream As StreamWriter = Nothing
        Dim retValue As Boolean = True
        Dim count As Integer = fDatFile.Count()

        Try
            ' FileMode.Create creates the file or truncates an existing one. Each line is written
            ' followed by a newline.
            datFile = New FileStream(fFileName, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
            datFileStream = New StreamWriter(datFile)
            datFile.Position = 0
            For i As Integer = 0 To (count - 1)
                datFileStream.WriteLine(fDatFile(i))
            Next
        Catch ex As Exception
            retValue = False
        Finally
            ' Closing the writer flushes its buffered text. It is closed before the underlying
            ' stream.
            If datFileStream IsNot Nothing Then
                datFileStream.Close()
            End If
            If datFile IsNot Nothing Then
                datFile.Close()
            End If
        End Try
        Return retValue
    End Function

    Public Function OpenDatFile() As Boolean
        Dim datFile As FileStream = Nothing
        Dim datFileStream As StreamReader = Nothing
        Dim retValue As Boolean = True
        Try
            datFile = New FileStream(fFileName, FileMode.Open, FileAccess.Read)
            datFileStream = New StreamReader(datFile)
            ' The list is cleared only after the file has opened, so a missing file leaves the
            ' current lines in place and returns False. A read error partway through leaves a
            ' partial list.
            fDatFile.Clear()
            Do While datFileStream.EndOfStream() = False
                fDatFile.Add(datFileStream.ReadLine())
            Loop
        Catch ex As Exception
            retValue = False
        Finally
            If datFileStream IsNot Nothing Then
                datFileStream.Close()
            End If
            If datFile IsNot Nothing Then
                datFile.Close()
            End If
        End Try
        Return retValue
    End Function

    Public Function GetListCount() As Integer
        Return fDatFile.Count
    End Function


    Public Sub New()
    End Sub

End Class
