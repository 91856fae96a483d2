Module TeldezoRtfUtils

    'scrive TEXT in grassetto
    Sub RTF_b(ByVal Text As String, ByRef file As System.IO.StreamWriter)
        file.WriteLine("{\b")
        file.WriteLine(Text)
        file.WriteLine("\b0}")
    End Sub

    'scrive a capo
    Sub RTF_br(ByRef file As System.IO.StreamWriter)
        file.WriteLine("\par")
    End Sub

    'scrive TEXT in corsivo
    Sub RTF_i(ByVal Text As String, ByRef file As System.IO.StreamWriter)
        file.WriteLine("{\i")
        file.WriteLine(Text)
        file.WriteLine("\i0}")
    End Sub

    'scrive TEXT allineato al centro
    Sub RTF_Center(ByVal Text As String, ByRef file As System.IO.StreamWriter)
        file.WriteLine("{ \qc")
        file.WriteLine(Text)
        file.WriteLine("}")
    End Sub

    'scrive TEXT allineato a sinistra
    Sub RTF_left(ByVal Text As String, ByRef file As System.IO.StreamWriter)
        file.WriteLine("{\ql")
        file.WriteLine(Text)
        file.WriteLine("}")
    End Sub

    'scrive TEXT allineato a destra
    Sub RTF_right(ByVal Text As String, ByRef file As System.IO.StreamWriter)
        file.WriteLine("{\qr")
        file.WriteLine(Text)
        file.WriteLine("}")
    End Sub

    'scrive TEXT allineato a sinistra e a destra (giustificato)
    Sub RTF_justify(ByVal Text As String, ByRef file As System.IO.StreamWriter)
        file.WriteLine("{\qj")
        file.WriteLine(Text)
        file.WriteLine("}")
    End Sub

    'scrive la NameFilePath e la lista delle cartelle nel footer
    Sub RTF_FilePathFooter(ByVal NameFilePath As String, ByRef file As System.IO.StreamWriter)
        Dim Arr As Object, Text As String
        Arr = Split(NameFilePath, "\")
        Text = ""
        ' Backslashes are doubled because a single one starts an RTF control word, so C:\a\b.rtf
        ' is written as C:\\a\\b.rtf. An empty path leaves the footer text empty.
        For kount As Integer = 0 To UBound(Arr) - 1
            Text = Text & Arr(kount) & "\\"
        Next
        Text = Text & Arr(UBound(Arr))
        file.WriteLine("{\footerr\fs20")
        file.WriteLine(Text)
        file.WriteLine("}")
    End Sub

    'scrive l'intestazione dell'rtf
    Sub RTF_init(ByRef file As System.IO.StreamWriter)
        file.WriteLine("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}")
        ' \chpgn prints the current page number, right-aligned in the header.
        file.WriteLine("  {\header\pard\qr\plain\f0\fs20\chpgn\par}")
        file.WriteLine("{\info{\title Report RTF}{\author PontiEC4}}")
        file.WriteLine("\fs20")
    End Sub

    'scrive la fine dell'rtf
    Sub RTF_close(ByRef file As System.IO.StreamWriter)
        ' This closes the group opened by RTF_init, so it must be written last.
        file.WriteLine("}")
    End Sub

    'rende il testo sicuro per l'rtf (\, { e } sono caratteri di controllo)
    Private Function RTF_EscapeText(ByVal Text As String) As String
        Return Replace(Replace(Replace(Text, "\", "\\"), "{", "\{"), "}", "\}")
    End Function


    'inserisce una tabella nel rtf (per uso della tabella all'interno del file rtf si veda: http://wvware.sourceforge.net/rtfspec_3.html)
    'tab -> datagridview da inserire nella tabella rtf
    'file -> stram dove scrivere il contenuto della tabella
    'IdUpperRow -> indice della riga iniziale della tabella
    'IdLeftColumn -> indice della colonna iniziale della tabella
    'IdLowerRow -> indice della riga finale della tabella
    'IdRightColumn -> indice della colonna finale della tabella
    'WidthTablePix -> larghezza totale della tabella (in Pixel)
    Public Sub RTF_BuildTable(ByRef table As DataGridView, ByRef file As System.IO.StreamWriter, Optional IdUpperRow As Integer = 0, Optional IdLeftColumn As Integer = 0, Optional IdLowerRow As Integer = 0, Optional IdRightColumn As Integer = 0, Optional WidthTablePix As Integer = 9600)

        ' A value of 0 means "up to the last column", so the range cannot be narrowed to only the
        ' first column this way.
        If IdRightColumn = 0 Then
            IdRightColumn = table.Columns.Count - 1
        End If
        ' Likewise 0 means "up to the last row". An empty grid gives -1 and no data rows are
        ' written.
        If IdLowerRow = 0 Then
            IdLowerRow = table.Rows.Count - 1
        End If

        file.WriteLine("\trowd")
        ' \trhdr marks the header row to be repeated on each printed page.
        file.WriteLine("\trhdr")
        Dim widthR As Integer = 0 'larghezza complessiva delle righre su cui si esegue il fit
        For i As Integer = IdLeftColumn To IdRightColumn
            widthR = widthR + table.Columns(i).Width
        Next
        ' The selected columns must have a total width above zero. For example, widths 100, 200
        ' and 100 with 9600 give a factor of 24.
        Dim fitWidth As Double = WidthTablePix / widthR 'fattore di scala per il fit delle colonne
        'scrive la riga contenente gli intestatori delle colonne
        file.WriteLine("{")
        file.WriteLine("\b")
        For Each column As DataGridViewColumn In table.Columns
            If column.Index >= IdLeftColumn And column.Index <= IdRightColumn Then
                file.WriteLine(RTF_EscapeText(column.HeaderText) & "\cell ")
            End If
        Next
        file.WriteLine("\b0")
        file.WriteLine("}")

        file.WriteLine("{")

        Dim w As Integer
        file.WriteLine("\trhdr")
        w = 0
        For j As Integer = IdLeftColumn To IdRightColumn
            ' Each \cellx is the cumulative right edge: 2400, 7200, 9600 in that example. Each
            ' width is rounded separately, so the last edge can differ slightly from
            ' WidthTablePix.
            w = w + CInt(table.Columns(j).Width * fitWidth)
            file.WriteLine("\cellx" & w)
        Next
        file.WriteLine("\row }")
        'scrive le righe
        For i As Integer = IdUpperRow To IdLowerRow
            file.WriteLine("\trowd")
            w = 0
            For j As Integer = IdLeftColumn To IdRightColumn
                w = w + CInt(table.Columns(j).Width * fitWidth)
                file.WriteLine("\cellx" & w)
            Next
            file.WriteLine("{")
            For j As Integer = IdLeftColumn To IdRightColumn
                ' FormattedValue writes the text as shown in the grid, not the raw cell value.
                file.WriteLine(RTF_EscapeText(Convert.ToString(table.Rows(i).Cells(j).FormattedValue)) & "\cell ")
            Next
            file.WriteLine("}")
            file.WriteLine("{")
            file.WriteLine("\trowd")
            w = 0
            For j As Integer = IdLeftColumn To IdRightColumn
                w = w + CInt(table.Columns(j).Width * fitWidth)
                file.WriteLine("\cellx" & w)
            Next
            file.WriteLine("\row }")
            file.WriteLine("\pard ")

        Next
    End Sub

End Module
