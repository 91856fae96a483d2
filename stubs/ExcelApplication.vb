' Stand-in for Microsoft Excel (Excel.Application, reached late-bound and as Microsoft.Office.Interop.Excel.Application):
' the members the load-effects import, its template job and the SAP2000 export call. A workbook file is plain text:
' each sheet is a line "[name]" followed by its rows, one line per row, cells separated by tabs.
Imports System.Collections
Imports System.IO
Imports System.Linq
Imports System.Globalization
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application
        ''' <summary>
        ''' In this stub Visible is only stored and nothing is shown, whereas in Excel it shows or
        ''' hides the application window.
        ''' </summary>
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>
        ''' Quit does nothing in this stub, whereas in Excel it ends the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        ''' <summary>New workbook holding a copy of the template's sheets.</summary>
        Public Function Add(ByVal Template As String) As Workbook
            Return Workbook.Leggi(Template, "")
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Return Workbook.Leggi(Filename, Filename)
        End Function
    End Class

    Public Class Workbook
        Public Property FullName As String
        Public ReadOnly Property Sheets As New Sheets

        Friend Shared Function Leggi(ByVal NomeFile As String, ByVal FullName As String) As Workbook
            Dim wb As New Workbook With {.FullName = FullName}
            Dim Foglio As Worksheet = Nothing
            For Each Riga As String In File.ReadAllLines(NomeFile.Replace("\"c, Path.DirectorySeparatorChar))
                If Riga.StartsWith("[") AndAlso Riga.EndsWith("]") AndAlso Not Riga.Contains(vbTab) Then
                    Foglio = New Worksheet With {.Name = Riga.Substring(1, Riga.Length - 2)}
                    wb.Sheets.Lista.Add(Foglio)
                Else
                    Dim Celle As New List(Of Object)
                    For Each Testo As String In Riga.Split(ControlChars.Tab)
                        Dim Numero As Double
                        If Testo = "" Then
                            Celle.Add(Nothing)
                        ElseIf Double.TryParse(Testo, NumberStyles.Float, CultureInfo.InvariantCulture, Numero) Then
                            Celle.Add(Numero)
                        Else
                            Celle.Add(Testo)
                        End If
                    Next
                    Foglio.Righe.Add(Celle)
                End If
            Next
            Return wb
        End Function

        Public Sub SaveAs(ByVal Filename As String)
            FullName = Filename
            Save()
        End Sub

        ''' <summary>
        ''' Save writes the sheets as tab-separated text lines here, whereas Excel writes the
        ''' workbook in its own file format.
        ''' </summary>
        Public Sub Save()
            Dim Testo As New List(Of String)
            For Each Foglio As Worksheet In Sheets
                Testo.Add("[" & Foglio.Name & "]")
                For Each Celle As List(Of Object) In Foglio.Righe
                    Testo.Add(String.Join(vbTab, Celle.Select(Function(v) If(TypeOf v Is Double, CDbl(v).ToString("R", CultureInfo.InvariantCulture), If(TypeOf v Is IFormattable, CType(v, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture), CStr(v))))))
                Next
            Next
            File.WriteAllLines(FullName.Replace("\"c, Path.DirectorySeparatorChar), Testo)
        End Sub

        ''' <summary>
        ''' Close does nothing in this stub, whereas in Excel it closes the workbook.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Friend ReadOnly Lista As New List(Of Worksheet)

        ''' <summary>A sheet by its number (from 1) or by its name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return Lista.First(Function(f) f.Name = CStr(Index))
                Return Lista(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Lista.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Righe As New List(Of List(Of Object))

        Public Function Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Return New Range With {.Foglio = Me, .Riga = RowIndex, .Colonna = ColumnIndex}
        End Function
    End Class

    Public Class Range
        Friend Foglio As Worksheet
        Friend Riga, Colonna As Integer

        Public Property Value As Object
            Get
                If Riga > Foglio.Righe.Count OrElse Colonna > Foglio.Righe(Riga - 1).Count Then Return Nothing
                Return Foglio.Righe(Riga - 1)(Colonna - 1)
            End Get
            Set(ByVal v As Object)
                While Foglio.Righe.Count < Riga
                    Foglio.Righe.Add(New List(Of Object))
                End While
                Dim Celle As List(Of Object) = Foglio.Righe(Riga - 1)
                While Celle.Count < Colonna
                    Celle.Add(Nothing)
                End While
                Celle(Colonna - 1) = v
            End Set
        End Property
    End Class

End Namespace
