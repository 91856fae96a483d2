Imports System.Drawing

Namespace Global.Utilities.Rtf

    ''' <summary>
    ''' A picture as an RTF \pict group: the PNG bytes as hex data, sized in twips.
    ''' </summary>
    Friend Module Helpers

        Public Function GetRtfImage(ByVal image As Bitmap) As String
            Return GetRtfImageInches(image, CSng(image.Width / image.HorizontalResolution))
        End Function

        ''' <summary>
        ''' The picture scaled to widthInInches, height in the same ratio.
        ''' </summary>
        Public Function GetRtfImageInches(ByVal image As Bitmap, ByVal widthInInches As Single) As String
            Dim png() As Byte
            Using ms As New IO.MemoryStream
                image.Save(ms, Imaging.ImageFormat.Png)
                png = ms.ToArray()
            End Using
            Dim wGoal As Integer = CInt(widthInInches * 1440)
            Dim hGoal As Integer = CInt(wGoal * image.Height / image.Width)
            Dim sb As New System.Text.StringBuilder
            sb.Append("{\pict\pngblip\picw" & image.Width & "\pich" & image.Height & "\picwgoal" & wGoal & "\pichgoal" & hGoal & vbCrLf)
            For i As Integer = 0 To png.Length - 1
                sb.Append(png(i).ToString("x2"))
                If i Mod 64 = 63 Then sb.Append(vbCrLf)
            Next
            sb.Append("}")
            Return sb.ToString()
        End Function

    End Module

End Namespace
