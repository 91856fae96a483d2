' Stand-in for Scripting.FileSystemObject (Windows Script Runtime), reached through CreateObject:
' the members that 003 and 004 call, doing the real work on files.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        ' Text files are ANSI (Windows code page 1252), as the FileSystemObject writes them.
        Private Shared ReadOnly Ansi As Text.Encoding = Text.Encoding.GetEncoding(1252)

        Public Function CreateTextFile(ByVal fileName As String, ByVal overwrite As Boolean) As TextStream
            If Not overwrite AndAlso File.Exists(fileName) Then Throw New IOException("File already exists: " & fileName)
            Return New TextStream(New StreamWriter(fileName, False, Ansi))
        End Function

        ' iomode 1 = reading, 2 = writing, 8 = appending; create makes a missing file.
        Public Function OpenTextFile(ByVal fileName As String, Optional ByVal iomode As Integer = 1, Optional ByVal create As Boolean = False) As TextStream
            If Not create AndAlso Not File.Exists(fileName) Then Throw New FileNotFoundException("File not found", fileName)
            If iomode = 1 Then Return New TextStream(New StreamReader(fileName, Ansi))
            Return New TextStream(New StreamWriter(fileName, iomode = 8, Ansi))
        End Function

        Public Function FileExists(ByVal fileName As String) As Boolean
            Return File.Exists(fileName)
        End Function

        Public Sub DeleteFile(ByVal fileName As String, Optional ByVal force As Boolean = False)
            If force Then File.SetAttributes(fileName, FileAttributes.Normal)
            File.Delete(fileName)
        End Sub

        Public Sub CopyFile(ByVal source As String, ByVal destination As String, Optional ByVal overwrite As Boolean = True)
            ' Takes no wildcards and does not treat a destination ending in a separator as a
            ' folder, unlike the FileSystemObject's CopyFile.
            File.Copy(source, destination, overwrite)
        End Sub

        ' Folder 2 is the temporary folder.
        Public Function GetSpecialFolder(ByVal folder As Integer) As String
            ' Ignores the folder number and always gives the temporary folder's path as a string,
            ' where the FileSystemObject gives a Folder object for 0, 1 or 2.
            Return Path.GetTempPath().TrimEnd(Path.DirectorySeparatorChar)
        End Function

        ''' <summary>
        ''' Gives a .NET DirectoryInfo instead of a Folder object, so Folder members such as Files
        ''' or Size are missing.
        ''' </summary>
        Public Function GetFolder(ByVal folderPath As String) As DirectoryInfo
            If Not Directory.Exists(folderPath) Then Throw New DirectoryNotFoundException(folderPath)
            Return New DirectoryInfo(folderPath)
        End Function

        Public Function GetFile(ByVal filePath As String) As FileItem
            If Not File.Exists(filePath) Then Throw New FileNotFoundException("File not found", filePath)
            Return New FileItem(New FileInfo(filePath))
        End Function

        Public Function GetExtensionName(ByVal filePath As String) As String
            Return Path.GetExtension(filePath).TrimStart("."c)
        End Function

        Public Function GetFileName(ByVal filePath As String) As String
            Return Path.GetFileName(filePath)
        End Function

    End Class

    Public Class FileItem
        Private info As FileInfo
        Public Sub New(ByVal info As FileInfo)
            Me.info = info
        End Sub
        Public ReadOnly Property DateCreated() As Date
            Get
                Return info.CreationTime
            End Get
        End Property
        Public ReadOnly Property DateLastModified() As Date
            Get
                Return info.LastWriteTime
            End Get
        End Property
    End Class

    ' A text file opened for reading or for writing; lines end with CR LF.
    Public Class TextStream
        Private reader As StreamReader
        Private writer As StreamWriter

        Public Sub New(ByVal reader As StreamReader)
            Me.reader = reader
        End Sub
        Public Sub New(ByVal writer As StreamWriter)
            Me.writer = writer
            writer.NewLine = vbCrLf
        End Sub

        Public Sub WriteLine(Optional ByVal text As String = "")
            writer.WriteLine(text)
        End Sub
        Public Sub Write(ByVal text As String)
            writer.Write(text)
        End Sub
        Public Function ReadLine() As String
            If reader.EndOfStream Then Throw New EndOfStreamException("Input past end of file")
            Return reader.ReadLine()
        End Function
        Public Function Read(ByVal characters As Integer) As String
            Dim buf(characters - 1) As Char
            Return New String(buf, 0, reader.ReadBlock(buf, 0, characters))
        End Function
        Public ReadOnly Property AtEndOfStream() As Boolean
            Get
                Return reader.EndOfStream
            End Get
        End Property
        Public Sub Close()
            If reader IsNot Nothing Then reader.Close()
            If writer IsNot Nothing Then writer.Close()
        End Sub
    End Class

End Namespace
