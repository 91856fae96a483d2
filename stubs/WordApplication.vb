' Stand-in for Microsoft Word (Word.Application, reached late-bound): the members the chart report calls. The template
' and the document are RTF text: the document keeps the template's header and adds the text and pictures it is given.
Imports System.IO
Imports System.Text
Imports System.Reflection
Imports System.Runtime.InteropServices

<ProgId("Word.Application")>
Public Class WordApplication
    Public Property Visible As Boolean
    Public ReadOnly Property Documents As New WordDocuments(Me)
    Public Property ActiveDocument As WordDocument
    Public ReadOnly Property Selection As New WordSelection(Me)
End Class

Public Class WordDocuments
    Private ReadOnly App As WordApplication

    Friend Sub New(ByVal inp_App As WordApplication)
        App = inp_App
    End Sub

    Public Function Open(ByVal FileName As String) As WordDocument
        Dim Testo As String = File.ReadAllText(FileName.Replace("\"c, Path.DirectorySeparatorChar))
        App.ActiveDocument = New WordDocument With {.Testa = Testo.Substring(0, Testo.LastIndexOf("}"c)), .FullName = FileName}
        Return App.ActiveDocument
    End Function
End Class

Public Class WordDocument
    Public Property FullName As String
    Friend Testa As String
    Friend ReadOnly Corpo As New StringBuilder

    Public Sub SaveAs(ByVal FileName As String)
        FullName = FileName
        Save()
    End Sub

    Public Sub Save()
        File.WriteAllText(FullName.Replace("\"c, Path.DirectorySeparatorChar), Testa & Corpo.ToString() & "}")
    End Sub

    Public Sub Close()
    End Sub
End Class

Public Class WordSelection
    Private ReadOnly App As WordApplication
    ''' <summary>Paragraph style: "Titolo 1" and "Titolo 2" are headings, anything else plain text.</summary>
    Public Property Style As Object = ""

    Friend Sub New(ByVal inp_App As WordApplication)
        App = inp_App
    End Sub

    Public Sub TypeText(ByVal Text As String)
        Dim Rtf As New StringBuilder
        For Each c As Char In Text
            If c = "\"c Or c = "{"c Or c = "}"c Then
                Rtf.Append("\" & c)
            ElseIf AscW(c) > 127 Then
                Rtf.Append("\u" & AscW(c) & "?")
            Else
                Rtf.Append(c)
            End If
        Next
        Select Case CStr(Style)
            Case "Titolo 1" : App.ActiveDocument.Corpo.Append("{\b\fs32 " & Rtf.ToString() & "}")
            Case "Titolo 2" : App.ActiveDocument.Corpo.Append("{\b\fs26 " & Rtf.ToString() & "}")
            Case Else : App.ActiveDocument.Corpo.Append("{" & Rtf.ToString() & "}")
        End Select
    End Sub

    Public Sub TypeParagraph()
        App.ActiveDocument.Corpo.AppendLine("\par")
        Style = ""
    End Sub

    ''' <summary>Puts the picture held by the clipboard in the document.</summary>
    Public Sub Paste()
        Dim Immagine As Drawing.Image = Windows.Forms.Clipboard.GetImage()
        If Immagine Is Nothing Then
            ' Mono's clipboard gives no picture back to the program that put it there: take the one it holds.
            Dim Tipo As Type = GetType(Windows.Forms.Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
            Dim Dati As Object = Tipo?.GetField("Clipboard", BindingFlags.Static Or BindingFlags.NonPublic)?.GetValue(Nothing)
            Immagine = Dati?.GetType().GetField("image_source", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)?.GetValue(Dati)
        End If
        If Immagine Is Nothing Then Return
        Using ms As New MemoryStream
            Immagine.Save(ms, Drawing.Imaging.ImageFormat.Png)
            App.ActiveDocument.Corpo.AppendLine("{\pict\pngblip\picw" & Immagine.Width & "\pich" & Immagine.Height & "\picwgoal" & Immagine.Width * 15 & "\pichgoal" & Immagine.Height * 15)
            App.ActiveDocument.Corpo.AppendLine(BitConverter.ToString(ms.ToArray()).Replace("-", "") & "}")
        End Using
    End Sub

    ''' <summary>Type 7 is a page break.</summary>
    Public Sub InsertBreak(Optional ByVal [Type] As Integer = 7)
        App.ActiveDocument.Corpo.AppendLine("\page")
    End Sub
End Class
