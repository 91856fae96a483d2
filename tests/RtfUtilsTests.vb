Imports System.Drawing
Imports System.Windows.Forms
Imports Lorvilor.Utils.RTF

Public Class RtfUtilsTests

    <Fact>
    Public Sub WritesADocumentWithFontsColoursTablePictureAndPageBreak()
        ' Each run gets its own folder under the temp path, so the picture and the document cannot
        ' clash with files from other runs.
        Dim dir = Path.Combine(Path.GetTempPath(), "rtftest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim picture = Path.Combine(dir, "p.png")
        ' The 40 by 20 pixel size shows up again in the expected picture header: picw40 and
        ' pich20, and at scale 1.0 picwgoal1440 and pichgoal720, which is 36 twips for each pixel
        ' on both axes and so keeps the 2:1 ratio.
        Using bmp As New Bitmap(40, 20)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim fileName = Path.Combine(dir, "doc.rtf")
        Dim rtf As New RTFUtils
        ' createFile returns a handle typed as Object that every later call takes, and close must
        ' come last so the text can be read back complete.
        Dim f As Object = rtf.createFile(fileName, New DateTime(2024, 5, 6, 7, 8, 9))
        rtf.setMargins(f, 1, 1, 1, 1)
        rtf.writeLine(f, "Titolo", "Courier New", 14, "Bold")
        rtf.setForegroundColour(f, 255, 0, 0)
        rtf.writeLine(f, "Rosso")
        rtf.insertBullet(f, "Punto")
        ' insertTable takes only two-dimensional arrays: one row of two cells, one row of three
        ' numbers, and then one alignment, one border name and one empty string for each cell.
        rtf.insertTable(f, New Object(,) {{"a", "b"}}, New Object(,) {{2, 1, 1}}, New Object(,) {{"LEFT", "RIGHT"}}, New Object(,) {{"Box", "Box"}}, New Object(,) {{"", ""}})
        ' The test expects appendImage to return False for this picture, and it still expects the
        ' picture group in the output.
        Assert.False(rtf.appendImage(f, picture, 1.0))
        rtf.newPage(f)
        rtf.writeLine(f, "Fine")
        rtf.close(f)

        Dim text = File.ReadAllText(fileName)
        Assert.StartsWith("{\rtf1", text)
        Assert.Contains("Courier New", text)
        Assert.Contains("\pict\pngblip\picw40\pich20\picwgoal1440\pichgoal720", text)
        Assert.Contains("\page", text)
        ' Loading the text into a RichTextBox checks that it parses as RTF and that the plain text
        ' keeps the first and last lines.
        Using box As New RichTextBox
            box.Rtf = text
            Assert.Contains("Titolo", box.Text)
            Assert.Contains("Fine", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RejectsAnUnknownBulletStyleWithItsMessage()
        Dim rtf As New RTFUtils
        ' Only the start of the message is checked, so any detail added after the prefix does not
        ' matter.
        Dim ex = Assert.Throws(Of ArgumentException)(Sub() rtf.bullet1Style = "Nessuno")
        Assert.StartsWith("Invalid bullet style.", ex.Message)
    End Sub

    <Fact>
    Public Sub BackgroundColourUnitSetsTheBackgroundNotBold()
        Dim fileName = Path.Combine(Path.GetTempPath(), "rtfbg_" & Guid.NewGuid().ToString("N") & ".rtf")
        Dim rtf As New RTFUtils
        Dim f As Object = rtf.createFile(fileName, New DateTime(2024, 5, 6, 7, 8, 9))
        ' The third argument "BG_Red" is the unit under test: it must set a background colour and
        ' must not make the text bold.
        rtf.write(f, "Sfondo", "BG_Red")
        rtf.close(f)
        Dim text = File.ReadAllText(fileName)
        File.Delete(fileName)
        ' This is a regex: \\cb matches the literal control word and \d+ the colour table index,
        ' followed by a space and the text.
        Assert.Matches("\\cb\d+ Sfondo", text)
        Assert.DoesNotContain("\b Sfondo", text)
    End Sub

End Class
