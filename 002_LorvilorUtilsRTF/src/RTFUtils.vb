Option Explicit On

Imports Lorvilor.LorvilorGlobal
Imports System.Text.RegularExpressions
Imports Utilities.Rtf

''' <summary>
''' One instance writes one file at a time. The page, margin, indent, bullet and numbering state
''' lives on the instance and not on the writer, so two files open from the same instance share it.
''' </summary>
<ComClass(RTFUtils.ClassId, RTFUtils.InterfaceId, RTFUtils.EventsId)> _
Public Class RTFUtils
    Implements IDisposable

    ''' <summary>
    ''' Separator for every formatting list, e.g. "Bold;Italic;Arial;LEFT".
    ''' </summary>
    Private m_formatDelimiter As String = ";"

    ' Define standard metrics to millimetre
    Protected m_mmToInch As Double = 1 / 25.4
    ''' <summary>
    ''' RTF measures lengths in twips, 1440 to the inch.
    ''' </summary>
    Protected m_inchToTwip As Double = 1440
    ''' <summary>
    ''' Font sizes are in points, 72 to the inch.
    ''' </summary>
    Protected m_pointToInch As Double = 1 / 72

    ' Define a list of  page formats and add to collection object
    Private m_nPaperTypes As Integer = 45
    ''' <summary>
    ''' The arrays hold m_nPaperTypes + 1 = 46 entries, and initialisePaperSizes fills all of them:
    ''' 33 A, B and C sizes plus 13 others. A new size needs m_nPaperTypes raised.
    ''' </summary>
    Private m_paperNames(m_nPaperTypes) As String
    ''' <summary>
    ''' Column 0 is width and column 1 height, in inches, in portrait order except LEDGER, which is
    ''' stored wider than tall.
    ''' </summary>
    Private m_paperDimsInInch(m_nPaperTypes, 1) As Double

    ' Define default margins and calculate full text width
    Protected m_defaultLeftMarginInInches As Double = 1.25
    Protected m_defaultRightMarginInInches As Double = 1.25
    Protected m_defaultTopMarginInInches As Double = 1
    Protected m_defaultBottomMarginInInches As Double = 1
    Protected m_currentPaperWidthInInches As Double
    Protected m_currentPaperHeightInInches As Double
    Protected m_currentTextWidthInInches As Double
    Protected m_currentLeftMarginInInches As Double
    Protected m_currentRightMarginInInches As Double
    Protected m_currentTopMarginInInches As Double
    Protected m_currentBottomMarginInInches As Double
    Protected m_currentLeftIndentInInches As Double = 0
    Protected m_currentRightIndentInInches As Double = 0

    ' Define defaults for bullets and numbering
    Protected m_defaultBulletNumberIndentInInches As Double = 0.5
    Protected m_currentBulletNumberIndentInInches As Double
    ''' <summary>
    ''' Parallel to m_bulletUniCodes: entry i of each belongs together, so both must keep the same
    ''' length and order.
    ''' </summary>
    Private m_bulletStyles() As String = New String() { _
        "Black Circle", "White Circle", "Black Bullet", "White Bullet", _
        "Black Square", "White Square", "Black Small Square", "White Small Square"}
    Private m_bulletUniCodes() As Integer = New Integer() { _
            9679, 9675, 8226, 9702, 9632, 9633, 9642, 9643}
    Protected m_bullet1Style As String
    Protected m_bullet2Style As String
    Protected m_bullet3Style As String
    Protected m_bullet4Style As String

    ''' <summary>
    ''' The digit or letter selects the counter form and the trailing "." or ")" the suffix;
    ''' generateNumberedItem relies on exactly these characters.
    ''' </summary>
    Private m_numberingStyles() As String = New String() { _
        "1.", "i.", "a.", "I.", "A.", "1)", "i)", "a)", "I)", "A)"}
    Protected m_numbering1Value As Integer
    Protected m_numbering1Style As String
    Protected m_numbering2Value As Integer
    Protected m_numbering2Style As String
    Protected m_numbering3Value As Integer
    Protected m_numbering3Style As String
    Protected m_numbering4Value As Integer
    Protected m_numbering4Style As String

    ' Define the RTF font names
    Private m_RTFFontNames() As String = New String() { _
        "Times New Roman", "Arial", "Courier New", "Symbol", "System"}
    ''' <summary>
    ''' Parallel to m_RTFFontNames: both arrays must keep the same length and order, because the \f
    ''' numbers are these indices.
    ''' </summary>
    Private m_RTFFontFamilies() As String = New String() { _
        "\froman", "\fswiss", "\fmodern", "\ftech", "\fmodern"}

    ' Define a table of all the colours nGreyColours greys + nColours - nGreyColours + 14 + 1
    Private m_nColours As Integer = 271
    ''' <summary>
    ''' Rows 0 to 255 hold greys, one row is left untouched, and rows 257 to 270 hold 14 named
    ''' colours, which fills m_nColours = 271 exactly. Another named colour needs m_nColours raised.
    ''' </summary>
    Private m_nGreyColours As Integer = 256
    ''' <summary>
    ''' The row index is the RTF colour index, because commonCreateFile writes \colortbl in row
    ''' order. Reordering or inserting rows changes every \cf, \cb and \clcfpat number in use.
    ''' </summary>
    Private m_colourTable(m_nColours - 1, 2) As Integer
    Private m_colourName(m_nColours - 1) As String

    ' Data for converting to Roman numerals
    Private romanNumeralStr() As String = _
            {"N", "I", "IV", "V", "IX", "X", "XL", "L", "XC", "C", "CD", "D", "CM", "M"}
    ''' <summary>
    ''' Paired entry for entry with romanNumeralStr and ascending, so toRomanNumerals can walk from
    ''' the end; the loop never uses index 0.
    ''' </summary>
    Private romanNumeralNum() As Integer = _
            {0, 1, 4, 5, 9, 10, 40, 50, 90, 100, 400, 500, 900, 1000}

    ' Utility object and whether it was created here
    Private m_FEA As Utilities = Nothing
    ''' <summary>
    ''' True only when initialise created m_FEA; it decides whether Dispose may dispose of it.
    ''' </summary>
    Private m_isFEAcreated As Boolean = False

    Public Sub New()

        initialise()

    End Sub

    Public Sub New(ByRef feaUtils As Utilities, Optional ByRef modeller As Object = Nothing)

        initialise(feaUtils, modeller)
        initialisePaperSizes()
        resetAllBulletStyles()
        resetAllNumberingStartsAndStyles()
        initialiseColourTable()

    End Sub

    ''' <summary>
    ''' A different non-Nothing feaUtils replaces the current object, disposing the old one only if
    ''' it was created here; the new one is never disposed by this class. With Nothing, any existing
    ''' object is kept, and one is created only when none exists. Each call also resets the paper
    ''' sizes, bullets, numbering and colours.
    ''' </summary>
    Public Sub initialise(Optional ByRef feaUtils As Utilities = Nothing, Optional ByRef modeller As Object = Nothing)

        ' Dispose of FEAUtils object if being updated
        If Not feaUtils Is Nothing And Not feaUtils Is m_FEA Then
            If Not m_FEA Is Nothing And m_isFEAcreated Then
                m_FEA.Dispose()
                m_FEA = Nothing
            End If
            m_FEA = feaUtils
            m_isFEAcreated = False
        Else
            If FEA Is Nothing Then
                ' Create utility xls object without modeller
                m_FEA = New Utilities
                m_isFEAcreated = True
            End If
        End If
        If Not modeller Is Nothing Then
            setModeller(modeller)
        Else
            ' Initialise runs only on an object created here, and only when no modeller is given.
            If m_isFEAcreated Then
                m_FEA.Initialise()
            End If
        End If

        ' Set metrics for a list of page formats
        initialisePaperSizes()

        ' Reset all bullet and numbering styles and values
        resetAllBulletStyles()
        resetAllNumberingStartsAndStyles()

        ' Define colour table
        initialiseColourTable()

    End Sub

    Private Sub setModeller(ByRef modeller As Object)

        ' Set the modeller reference into FEAForm to enable matrix handling
        If Not FEA Is Nothing Then
            Dim modelPropType As System.Type = modeller.GetType
            ' Only a raw COM object is passed on, recognised by the runtime wrapper type name;
            ' managed objects are ignored without error.
            If CBool(modelPropType.IsCOMObject) And CBool(modelPropType.Name() = "__ComObject") Then
                FEA.setModeller(modeller)
            End If
        End If

    End Sub

    Public ReadOnly Property FEA() As Utilities
        Get
            Return m_FEA
        End Get
    End Property

#Region " IDisposable Members "

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ' Do not change this code. Put clean-up code in Dispose(ByVal disposing As Boolean) below.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Disposes FEA only if this class created it; a caller's object is just released. A second
    ''' call does nothing, because m_FEA is Nothing afterwards.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)

        ' If the FEA object was created here, so must dispose of it here
        If Not m_FEA Is Nothing And m_isFEAcreated Then
            m_FEA.Dispose()
        End If
        ' Reset the variable that holds the reference
        m_FEA = Nothing

    End Sub

    ''' <summary>
    ''' Clears the script's variables through ByRef: FEAUtils only when it is the object about to be
    ''' disposed here, and thisModule only when it refers to this object.
    ''' </summary>
    Public Overridable Sub DisposeFromScript(ByRef thisModule As Object, Optional ByRef FEAUtils As Object = Nothing)

        ' If the FEA object was created here, just tidy up reference from caller by setting to nothing
        If m_isFEAcreated And FEAUtils Is FEA Then FEAUtils = Nothing
        ' Tidy up reference from caller by setting to nothing
        If thisModule Is Me Then thisModule = Nothing

        ' Call Dispose to tidy up the FEA object if required
        Dispose(True)

    End Sub

#End Region

#Region " COM Registration "

    ''' <summary>
    ''' ComClass registers the class, interface and events under these GUIDs; changing them gives
    ''' scripting clients a different COM identity.
    ''' </summary>
    Public Const ClassId As String = "F627D404-2EB8-4107-A858-D5C9C046627D"
    Public Const InterfaceId As String = "ba7089f2-77b5-4953-86ff-961278883da8"
    Public Const EventsId As String = "c3fcf466-cb60-4ae7-8eb4-2df5284420de"

#End Region

#Region " Set Paper Defaults "

    ' Define standard metrics to millimetre
    Public ReadOnly Property mmToInch() As Double
        Get
            Return m_mmToInch
        End Get
    End Property
    Public ReadOnly Property inchToTwip() As Double
        Get
            Return m_inchToTwip
        End Get
    End Property
    Public ReadOnly Property pointToInch() As Double
        Get
            Return m_pointToInch
        End Get
    End Property

    ' Define attributes to expose to the user default and current margins
    Public ReadOnly Property defaultLeftMarginInInches() As Double
        Get
            Return m_defaultLeftMarginInInches
        End Get
    End Property
    Public ReadOnly Property defaultRightMarginInInches() As Double
        Get
            Return m_defaultRightMarginInInches
        End Get
    End Property
    Public ReadOnly Property defaultTopMarginInInches() As Double
        Get
            Return m_defaultTopMarginInInches
        End Get
    End Property
    Public ReadOnly Property defaultBottomMarginInInches() As Double
        Get
            Return m_defaultBottomMarginInInches
        End Get
    End Property
    Public ReadOnly Property currentPaperWidthInInches() As Double
        Get
            Return m_currentPaperWidthInInches
        End Get
    End Property
    Public ReadOnly Property currentPaperHeightInInches() As Double
        Get
            Return m_currentPaperHeightInInches
        End Get
    End Property
    Public ReadOnly Property currentTextWidthInInches() As Double
        Get
            Return m_currentTextWidthInInches
        End Get
    End Property
    Public ReadOnly Property currentLeftMarginInInches() As Double
        Get
            Return m_currentLeftMarginInInches
        End Get
    End Property
    Public ReadOnly Property currentRightMarginInInches() As Double
        Get
            Return m_currentRightMarginInInches
        End Get
    End Property
    Public ReadOnly Property currentTopMarginInInches() As Double
        Get
            Return m_currentTopMarginInInches
        End Get
    End Property
    Public ReadOnly Property currentBottomMarginInInches() As Double
        Get
            Return m_currentBottomMarginInInches
        End Get
    End Property
    Public Property currentLeftIndentInInches() As Double
        Get
            Return m_currentLeftIndentInInches
        End Get
        Set(ByVal value As Double)
            m_currentLeftIndentInInches = value
        End Set
    End Property
    Public Property currentRightIndentInInches() As Double
        Get
            Return m_currentRightIndentInInches
        End Get
        Set(ByVal value As Double)
            m_currentRightIndentInInches = value
        End Set
    End Property

    ' Define numbering indents 
    Public ReadOnly Property defaultBulletNumberIndentInInches() As Double
        Get
            Return m_defaultBulletNumberIndentInInches
        End Get
    End Property
    Public Property currentBulletNumberIndentInInches() As Double
        Get
            Return m_currentBulletNumberIndentInInches
        End Get
        Set(ByVal value As Double)
            m_currentBulletNumberIndentInInches = value
        End Set
    End Property

    ' Define bullet and numbering styles
    Public Property bullet1Style() As String
        Get
            Return m_bullet1Style
        End Get
        Set(ByVal value As String)
            ' Array.IndexOf needs the exact, case-sensitive name from m_bulletStyles;
            ' setBulletStyle is the lenient route.
            If Array.IndexOf(m_bulletStyles, value) > -1 Then
                m_bullet1Style = value
            Else
                Throw New ArgumentException(My.Resources.InvalidBulletStyle, "bullet1Style")
            End If
        End Set
    End Property
    Public Property bullet2Style() As String
        Get
            Return m_bullet2Style
        End Get
        Set(ByVal value As String)
            If Array.IndexOf(m_bulletStyles, value) > -1 Then
                m_bullet2Style = value
            Else
                Throw New ArgumentException(My.Resources.InvalidBulletStyle, "bullet2Style")
            End If
        End Set
    End Property
    Public Property bullet3Style() As String
        Get
            Return m_bullet3Style
        End Get
        Set(ByVal value As String)
            If Array.IndexOf(m_bulletStyles, value) > -1 Then
                m_bullet3Style = value
            Else
                Throw New ArgumentException(My.Resources.InvalidBulletStyle, "bullet3Style")
            End If
        End Set
    End Property
    Public Property bullet4Style() As String
        Get
            Return m_bullet4Style
        End Get
        Set(ByVal value As String)
            If Array.IndexOf(m_bulletStyles, value) > -1 Then
                m_bullet4Style = value
            Else
                Throw New ArgumentException(My.Resources.InvalidBulletStyle, "bullet4Style")
            End If
        End Set
    End Property

    Public Property numbering1Value() As Integer
        Get
            Return m_numbering1Value
        End Get
        Set(ByVal value As Integer)
            m_numbering1Value = value
        End Set
    End Property
    Public Property numbering1Style() As String
        Get
            Return m_numbering1Style
        End Get
        Set(ByVal value As String)
            setNumberingStyle(value, 1)
        End Set
    End Property
    Public Property numbering2Value() As Integer
        Get
            Return m_numbering2Value
        End Get
        Set(ByVal value As Integer)
            m_numbering2Value = value
        End Set
    End Property
    Public Property numbering2Style() As String
        Get
            Return m_numbering2Style
        End Get
        Set(ByVal value As String)
            setNumberingStyle(value, 2)
        End Set
    End Property
    Public Property numbering3Value() As Integer
        Get
            Return m_numbering3Value
        End Get
        Set(ByVal value As Integer)
            m_numbering3Value = value
        End Set
    End Property
    Public Property numbering3Style() As String
        Get
            Return m_numbering3Style
        End Get
        Set(ByVal value As String)
            setNumberingStyle(value, 3)
        End Set
    End Property
    Public Property numbering4Value() As Integer
        Get
            Return m_numbering4Value
        End Get
        Set(ByVal value As Integer)
            m_numbering4Value = value
        End Set
    End Property
    Public Property numbering4Style() As String
        Get
            Return m_numbering4Style
        End Get
        Set(ByVal value As String)
            setNumberingStyle(value, 4)
        End Set
    End Property

#End Region

#Region " Set Colour Table "

    Private Sub initialiseColourTable()

        Dim i As Integer

        ' Initialise the colour table to nGreyColours greyscale codes
        For i = 0 To m_nGreyColours - 1
            m_colourTable(i, 0) = i
            m_colourTable(i, 1) = i
            m_colourTable(i, 2) = i
            Select Case i
                Case 0
                    m_colourName(i) = "Black"
                ' Row 0 is Black and row 255 White; rows between are Grey1 to Grey254, with equal
                ' red, green and blue.
                Case m_nGreyColours - 1
                    m_colourName(i) = "White"
                Case Else
                    m_colourName(i) = "Grey" & i.ToString()
            End Select
        Next

        ' Now add some fixed colours
        i = i + 1
        ' The For loop leaves i at 256, so this increment puts Navy at 257. Row 256 keeps the zero
        ' values and the Nothing name the arrays start with.
        m_colourTable(i, 0) = 0 : m_colourTable(i, 1) = 0 : m_colourTable(i, 2) = 128
        m_colourName(i) = "Navy"
        i = i + 1
        m_colourTable(i, 0) = 0 : m_colourTable(i, 1) = 0 : m_colourTable(i, 2) = 255
        m_colourName(i) = "Blue"
        i = i + 1
        m_colourTable(i, 0) = 0 : m_colourTable(i, 1) = 128 : m_colourTable(i, 2) = 0
        m_colourName(i) = "Green"
        i = i + 1
        m_colourTable(i, 0) = 0 : m_colourTable(i, 1) = 255 : m_colourTable(i, 2) = 0
        m_colourName(i) = "Lime"
        i = i + 1
        m_colourTable(i, 0) = 128 : m_colourTable(i, 1) = 0 : m_colourTable(i, 2) = 0
        m_colourName(i) = "Maroon"
        i = i + 1
        m_colourTable(i, 0) = 255 : m_colourTable(i, 1) = 0 : m_colourTable(i, 2) = 0
        m_colourName(i) = "Red"
        i = i + 1
        m_colourTable(i, 0) = 128 : m_colourTable(i, 1) = 128 : m_colourTable(i, 2) = 0
        m_colourName(i) = "Olive"
        i = i + 1
        m_colourTable(i, 0) = 255 : m_colourTable(i, 1) = 255 : m_colourTable(i, 2) = 0
        m_colourName(i) = "Yellow"
        i = i + 1
        m_colourTable(i, 0) = 128 : m_colourTable(i, 1) = 0 : m_colourTable(i, 2) = 128
        m_colourName(i) = "Purple"
        i = i + 1
        m_colourTable(i, 0) = 255 : m_colourTable(i, 1) = 0 : m_colourTable(i, 2) = 255
        m_colourName(i) = "Magenta"
        i = i + 1
        m_colourTable(i, 0) = 0 : m_colourTable(i, 1) = 128 : m_colourTable(i, 2) = 128
        m_colourName(i) = "Teal"
        i = i + 1
        m_colourTable(i, 0) = 0 : m_colourTable(i, 1) = 255 : m_colourTable(i, 2) = 255
        m_colourName(i) = "Cyan"
        i = i + 1
        m_colourTable(i, 0) = 165 : m_colourTable(i, 1) = 42 : m_colourTable(i, 2) = 42
        m_colourName(i) = "Brown"
        i = i + 1
        m_colourTable(i, 0) = 255 : m_colourTable(i, 1) = 165 : m_colourTable(i, 2) = 0
        m_colourName(i) = "Orange"

    End Sub

    ''' <summary>
    ''' Returns the row nearest in straight-line RGB distance. Ties go to the lower row because only
    ''' a strictly smaller distance replaces it. Inputs are not clamped to 0..255. Example: (10, 20,
    ''' 30) is nearest grey row 20, at distance sqrt(200), about 14.1.
    ''' </summary>
    Public Function getColourTableIDByRGB(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As Integer

        Dim id As Integer = 0, i As Integer = 0
        Dim dist As Double
        Dim minDist As Double

        ' Look for minumum metric between rgb point and users point
        minDist = Math.Sqrt((red - m_colourTable(0, 0)) ^ 2 + (green - m_colourTable(0, 1)) ^ 2 + (blue - m_colourTable(0, 2)) ^ 2)
        For i = 1 To UBound(m_colourTable)
            dist = Math.Sqrt((red - m_colourTable(i, 0)) ^ 2 + (green - m_colourTable(i, 1)) ^ 2 + (blue - m_colourTable(i, 2)) ^ 2)
            ' An exact match ends the search early; no later row can be closer, so the result
            ' equals a full scan.
            If dist < minDist Then
                ' Found closer colour so store id
                id = i
                minDist = dist
                ' If colour matches table exactly then no more checking required
                If red = m_colourTable(i, 0) And green = m_colourTable(i, 1) And blue = m_colourTable(i, 2) Then Exit For
            End If
        Next i

        Return id

    End Function

    ''' <summary>
    ''' The match ignores case, and an unknown name returns 0, the Black row, with no error.
    ''' Example: "navy" gives 257 and "Grey128" gives 128.
    ''' </summary>
    Public Function getColourTableIDByName(ByVal name As String) As Integer

        Dim id As Integer = 0, i As Integer

        For i = 0 To UBound(m_colourName)
            If StrComp(name, m_colourName(i), CompareMethod.Text) = 0 Then
                ' Found a match so store id
                id = i
                Exit For
            End If
        Next i

        Return id

    End Function

#End Region

#Region " Set Paper Metrics "

    Private Sub initialisePaperSizes()

        ' Set metrics for a list of common page sizes keeping imperial sizes in inches
        Dim noteSizes As Integer = -1, i As Integer, j As Integer
        For i = 0 To UBound(m_paperNames)
            m_paperNames(i) = " "
        Next
        ' A0..A10, B0..B10 and C0..C10 take indices 0 to 32. Sizes are looked up by name, so only
        ' the total count is tied to the array size.
        For i = 1 To 3
            noteSizes = noteSizes + 1
            Select Case i
                Case 1
                    m_paperNames(noteSizes) = "A0" : m_paperDimsInInch(noteSizes, 0) = 841 * m_mmToInch : m_paperDimsInInch(noteSizes, 1) = 1189 * m_mmToInch
                Case 2
                    m_paperNames(noteSizes) = "B0" : m_paperDimsInInch(noteSizes, 0) = 1000 * m_mmToInch : m_paperDimsInInch(noteSizes, 1) = 1414 * m_mmToInch
                Case Else
                    m_paperNames(noteSizes) = "C0" : m_paperDimsInInch(noteSizes, 0) = 917 * m_mmToInch : m_paperDimsInInch(noteSizes, 1) = 1297 * m_mmToInch
            End Select
            For j = 1 To 10
                noteSizes = noteSizes + 1
                Select Case i
                    Case 1
                        m_paperNames(noteSizes) = "A" & j
                    Case 2
                        m_paperNames(noteSizes) = "B" & j
                    Case Else
                        m_paperNames(noteSizes) = "C" & j
                End Select
                ' Halve the size of the larger paper
                m_paperDimsInInch(noteSizes, 0) = m_paperDimsInInch(noteSizes - 1, 1) / 2
                ' Each smaller size takes half the previous height as its width and the previous
                ' width as its height. Example: A0 at 841 x 1189 mm gives A1 594.5 x 841, A2 420.5
                ' x 594.5, A3 297.25 x 420.5 and A4 210.25 x 297.25 mm, about 8.28 x 11.70 in.
                m_paperDimsInInch(noteSizes, 1) = m_paperDimsInInch(noteSizes - 1, 0)
            Next j
        Next i

        ' Define the imperial and other European sizes
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "2A0" : m_paperDimsInInch(noteSizes, 0) = 1189 * m_mmToInch : m_paperDimsInInch(noteSizes, 1) = 1682 * m_mmToInch
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "4A0" : m_paperDimsInInch(noteSizes, 0) = 1682 * m_mmToInch : m_paperDimsInInch(noteSizes, 1) = 2378 * m_mmToInch
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "E5" : m_paperDimsInInch(noteSizes, 0) = 155 * m_mmToInch : m_paperDimsInInch(noteSizes, 1) = 220 * m_mmToInch
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "G5" : m_paperDimsInInch(noteSizes, 0) = 169 * m_mmToInch : m_paperDimsInInch(noteSizes, 1) = 239 * m_mmToInch
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "ANSI A" : m_paperDimsInInch(noteSizes, 0) = 8.5 : m_paperDimsInInch(noteSizes, 1) = 11
        noteSizes = noteSizes + 1
        ' Each ANSI size takes the previous height as its width, giving B 11 x 17, C 17 x 22, D 22
        ' x 34 and E 34 x 44 in.
        m_paperNames(noteSizes) = "ANSI B" : m_paperDimsInInch(noteSizes, 0) = m_paperDimsInInch(noteSizes - 1, 1) : m_paperDimsInInch(noteSizes, 1) = 17
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "ANSI C" : m_paperDimsInInch(noteSizes, 0) = m_paperDimsInInch(noteSizes - 1, 1) : m_paperDimsInInch(noteSizes, 1) = 22
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "ANSI D" : m_paperDimsInInch(noteSizes, 0) = m_paperDimsInInch(noteSizes - 1, 1) : m_paperDimsInInch(noteSizes, 1) = 34
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "ANSI E" : m_paperDimsInInch(noteSizes, 0) = m_paperDimsInInch(noteSizes - 1, 1) : m_paperDimsInInch(noteSizes, 1) = 44
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "LETTER" : m_paperDimsInInch(noteSizes, 0) = 8.5 : m_paperDimsInInch(noteSizes, 1) = 11
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "LEGAL" : m_paperDimsInInch(noteSizes, 0) = 8.5 : m_paperDimsInInch(noteSizes, 1) = 14
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "LEDGER" : m_paperDimsInInch(noteSizes, 0) = 17 : m_paperDimsInInch(noteSizes, 1) = 11
        noteSizes = noteSizes + 1
        m_paperNames(noteSizes) = "TABLOID" : m_paperDimsInInch(noteSizes, 0) = 11 : m_paperDimsInInch(noteSizes, 1) = 17

    End Sub

    ''' <summary>
    ''' Returns an index into m_RTFFontNames, which is also the \f number in \fonttbl. A whole-name
    ''' match wins first. Otherwise each input word scores one hit for every font word it begins,
    ''' the highest score wins, ties go to the lower index, and no hit gives 0. Example: "Cour"
    ''' gives 2, "New" gives 0, and "S" gives 3.
    ''' </summary>
    Public Function getFontTableID(ByVal fontName As String) As Integer

        Dim id As Integer = 0, i As Integer, j As Integer, k As Integer, hitCount As Integer()
        Dim bestHit As Integer, bestID As Integer
        Dim keywords As String(), compare As String()

        ' Perform direct match tests first and exit routine if direct match found
        For i = 0 To UBound(m_RTFFontNames)
            If StrComp(UCase(fontName), UCase(m_RTFFontNames(i)), CompareMethod.Text) = 0 Then
                id = i
                Return id
            End If
        Next i

        ' Generate keywords in input font name
        keywords = Split(UCase(fontName), " ", -1, CompareMethod.Text)

        ' Initialise RTF font name keyword hit counts
        ReDim hitCount(UBound(m_RTFFontNames))

        ' Start to look for best fit keyword matches using defined font names in case-insensitive manner
        For i = 0 To UBound(hitCount)

            hitCount(i) = 0

            ' Generate compare keywords for RTF font name considered
            compare = Split(UCase(m_RTFFontNames(i)), " ", -1, CompareMethod.Text)

            ' Count keywords found at the start of the compare keywords
            For j = 0 To UBound(keywords)
                For k = 0 To UBound(compare)
                    ' A keyword must start the font word, so "ARI" hits "ARIAL" but "RIAL" does
                    ' not. An empty keyword, left by a double space in the input, hits every word,
                    ' because InStr returns the start position for an empty search string.
                    If InStr(1, compare(k), keywords(j), CompareMethod.Text) = 1 Then hitCount(i) = hitCount(i) + 1
                Next k
            Next j
            compare = Nothing

        Next i

        ' Now select the best hit from those identified
        bestID = 0
        bestHit = 0
        For i = 0 To UBound(hitCount)
            If hitCount(i) > bestHit Then
                bestHit = hitCount(i)
                bestID = i
            End If
        Next i
        If bestHit > 0 Then id = bestID

        Return id

    End Function

#End Region

#Region " Create RTF Document "

    ' Create RTF header and open file with defaults
    Public Function createFile(ByVal filename As String, ByVal creatimInfo As System.DateTime, _
          Optional ByVal pageSize As String = "A4", Optional ByVal orientation As String = "Portrait", _
          Optional ByVal fontName As String = "Arial", Optional ByVal fontSize As Double = 10, _
          Optional ByVal fontFormat As String = "Normal;NoItalic;NoUnderline;NoStrikeOut", _
          Optional ByVal textJustify As String = "LEFT", _
          Optional ByVal titleInfo As String = "RTF Document", _
          Optional ByVal subjectInfo As String = "", _
          Optional ByVal authorInfo As String = "", _
          Optional ByVal includeHeader As Boolean = True) As System.IO.StreamWriter

        ' Get creatim information
        Dim creatimYear As Integer, creatimMonth As Integer, creatimDay As Integer
        Dim creatimHour As Integer, creatimMinute As Integer, creatimSecond As Integer
        ' Only whole seconds are kept, so fractions of a second in creatimInfo are dropped.
        creatimYear = DatePart(DateInterval.Year, creatimInfo)
        creatimMonth = DatePart(DateInterval.Month, creatimInfo)
        creatimDay = DatePart(DateInterval.Day, creatimInfo)
        creatimHour = DatePart(DateInterval.Hour, creatimInfo)
        creatimMinute = DatePart(DateInterval.Minute, creatimInfo)
        creatimSecond = DatePart(DateInterval.Second, creatimInfo)

        ' Call common create routine handling rtf file content
        createFile = commonCreateFile(filename, creatimYear, creatimMonth, creatimDay, _
                creatimHour, creatimMinute, creatimSecond, pageSize, orientation, fontName, _
                fontSize, fontFormat, textJustify, titleInfo, subjectInfo, authorInfo, includeHeader)

    End Function

    ''' <summary>
    ''' This overload takes the creation time as numbers. With includeHeader False they go into
    ''' \creatim unchecked; with it True they must form a valid date.
    ''' </summary>
    Public Function createFile(ByVal filename As String, ByVal creatimYear As Integer, _
          ByVal creatimMonth As Integer, ByVal creatimDay As Integer, _
          ByVal creatimHour As Integer, ByVal creatimMinute As Integer, ByVal creatimSecond As Integer, _
          Optional ByVal pageSize As String = "A4", Optional ByVal orientation As String = "Portrait", _
          Optional ByVal fontName As String = "Arial", Optional ByVal fontSize As Double = 10, _
          Optional ByVal fontFormat As String = "Normal;NoItalic;NoUnderline;NoStrikeOut", _
          Optional ByVal textJustify As String = "LEFT", _
          Optional ByVal titleInfo As String = "RTF Document", _
          Optional ByVal subjectInfo As String = "", _
          Optional ByVal authorInfo As String = "", _
          Optional ByVal includeHeader As Boolean = True) As Object

        ' Call common create routine handling rtf file content
        createFile = commonCreateFile(filename, creatimYear, creatimMonth, creatimDay, _
                creatimHour, creatimMinute, creatimSecond, pageSize, orientation, fontName, _
                fontSize, fontFormat, textJustify, titleInfo, subjectInfo, authorInfo, includeHeader)

    End Function

    ''' <summary>
    ''' Creates or overwrites filename and writes the whole document header. The returned writer is
    ''' the handle every other method takes as fileObjIn, and it stays open until close writes the
    ''' final brace. The current paper size, margins, text width and bullet indent are set here.
    ''' </summary>
    Private Function commonCreateFile(ByVal filename As String, ByVal creatimYear As Integer, _
        ByVal creatimMonth As Integer, ByVal creatimDay As Integer, _
        ByVal creatimHour As Integer, ByVal creatimMinute As Integer, ByVal creatimSecond As Integer, _
        ByVal pageSize As String, ByVal orientation As String, _
        ByVal fontName As String, ByVal fontSize As Double, ByVal fontFormat As String, _
        ByVal textJustify As String, ByVal titleInfo As String, ByVal subjectInfo As String, _
        ByVal authorInfo As String, ByVal includeHeader As Boolean) As System.IO.StreamWriter

        ' Create writeable file object)
        commonCreateFile = New System.IO.StreamWriter(filename, False)
        Try
        With commonCreateFile

            ' Create top of header line - define it as a RTF version 1 ANSI format file
            .WriteLine("{\rtf1\ansi")
            ' Header order is font table, info group, document defaults, paper size, margins, page
            ' header and colour table; \fonttbl numbers fonts by array index.
            Dim headerstr As String = ""
            Dim i As Integer

            ' Add all the font IDs together
            headerstr = "{\fonttbl"
            For i = 0 To UBound(m_RTFFontNames)
                headerstr = headerstr & "{\f" & i & "\fbidi " & Trim(m_RTFFontFamilies(i)) & " " & Trim(m_RTFFontNames(i)) & ";}"
            Next i
            headerstr = headerstr & "}" : .WriteLine(headerstr)

            ' Now add meta data information and creatim
            headerstr = "{\info{\title " & Trim(titleInfo) & "}"
            ' Subject and author groups are omitted when blank, but the title group is always
            ' written, empty if titleInfo is blank.
            If Len(Trim(subjectInfo)) > 0 Then headerstr = headerstr & "{\subject " & Trim(subjectInfo) & "}"
            If Len(Trim(authorInfo)) > 0 Then headerstr = headerstr & "{\author " & Trim(authorInfo) & "}"
            headerstr = headerstr & "{\creatim" & _
                    "\yr" & creatimYear & "\mo" & creatimMonth & "\dy" & creatimDay & _
                    "\hr" & creatimHour & "\min" & creatimMinute & "\sec" & creatimSecond & "}}"
            .WriteLine(headerstr)

            ' Now create the document defaults line - define default font; here set it as a real device dimensions
            headerstr = "\deff" & getFontTableID(Trim(fontName))
            Dim fontSizeActual As Double
            ' A non-positive fontSize falls back to 10 pt. \fs is in half-points, so 10 pt writes
            ' \fs20 and 10.5 pt writes \fs21.
            fontSizeActual = 10 : If fontSize > 0 Then fontSizeActual = fontSize
            headerstr = headerstr & "\fs" & CInt(2 * fontSizeActual)

            ' Define default font formatting
            Dim fontFormattingString As String, fontFormattingStrings() As String
            fontFormattingString = ""
            fontFormattingStrings = Split(fontFormat, m_formatDelimiter, -1, CompareMethod.Text)
            For i = 0 To UBound(fontFormattingStrings)
                fontFormattingString = extractFormattingFromString(fontFormattingStrings(i), True, True, True, True)
                If Len(Trim(fontFormattingString)) > 0 Then headerstr = headerstr & fontFormattingString
            Next i
            headerstr = headerstr & justifyRTF(textJustify)
            .WriteLine(headerstr)

            ' Now add page size and orientation to header line just below
            Dim nSizeA4 As Integer = -1, nSizePage As Integer = -1
            ' Start searching for user defined page being careful to chase default A4
            For i = 0 To UBound(m_paperNames)
                ' A4 is found in the same pass so that an unknown pageSize can fall back to it;
                ' the loop stops once both have been found.
                If nSizeA4 < 0 Then
                    If StrComp("A4", Trim(UCase(m_paperNames(i))), CompareMethod.Text) = 0 Then nSizeA4 = i
                End If
                If StrComp(UCase(pageSize), Trim(UCase(m_paperNames(i))), CompareMethod.Text) = 0 Then
                    m_currentPaperWidthInInches = m_paperDimsInInch(i, 0)
                    m_currentPaperHeightInInches = m_paperDimsInInch(i, 1)
                    nSizePage = i
                End If
                If nSizePage >= 0 And nSizeA4 >= 0 Then Exit For
            Next i
            ' Set A4 current defaults if user could not specify page format
            If nSizePage < 0 Then
                If nSizeA4 >= 0 Then
                    ' Use document relative since A4 got defined but not all named page formats
                    m_currentPaperWidthInInches = m_paperDimsInInch(nSizeA4, 0)
                    m_currentPaperHeightInInches = m_paperDimsInInch(nSizeA4, 1)
                Else
                    ' Leave it to the printer to sort it!
                    m_currentPaperWidthInInches = 210 * m_mmToInch
                    ' The A4 row in the table is 210.25 x 297.25 mm because it is derived by
                    ' halving; this fixed 210 x 297 mm applies only if no A4 row exists.
                    m_currentPaperHeightInInches = 297 * m_mmToInch
                End If
            End If
            ' Any orientation whose first non-blank letter is L swaps width and height; anything
            ' else keeps the stored order. LEDGER is stored landscape, so landscape LEDGER comes
            ' out 11 x 17 in.
            If InStr(1, Trim(UCase(orientation)), "L", CompareMethod.Text) = 1 Then
                Dim temp As Double = m_currentPaperWidthInInches
                m_currentPaperWidthInInches = m_currentPaperHeightInInches
                m_currentPaperHeightInInches = temp
            End If

            ' Example: the A4 row from the table writes \paperw11920\paperh16852.
            headerstr = "\paperw" & CInt(m_currentPaperWidthInInches * m_inchToTwip)
            headerstr = headerstr & "\paperh" & CInt(m_currentPaperHeightInInches * m_inchToTwip)
            .WriteLine(headerstr)

            ' Set current default margins
            m_currentLeftMarginInInches = m_defaultLeftMarginInInches
            ' Every new file starts from the default margins, whatever setMargins did to an
            ' earlier file. Example: 1.25 in writes \margl1800 and 1 in writes \margt1440.
            m_currentRightMarginInInches = m_defaultRightMarginInInches
            m_currentTopMarginInInches = m_defaultTopMarginInInches
            m_currentBottomMarginInInches = m_defaultBottomMarginInInches
            headerstr = "\margl" & CInt(m_currentLeftMarginInInches * m_inchToTwip)
            headerstr = headerstr & "\margr" & CInt(m_currentRightMarginInInches * m_inchToTwip)
            headerstr = headerstr & "\margt" & CInt(m_currentTopMarginInInches * m_inchToTwip)
            headerstr = headerstr & "\margb" & CInt(m_currentBottomMarginInInches * m_inchToTwip)
            .WriteLine(headerstr)

            ' Now put the current text width into defaults - this calculated value is used later in header and table
            updateCurrentTextWidth()

            ' Construct a header and footer for first and all subsequent pages
            If includeHeader Then
                ' The same block is written as \header and as \headerf, so the first page carries
                ' it too. DateTime throws for out-of-range parts, so invalid numbers fail here
                ' only when includeHeader is True.
                Dim hi As Integer, myDateTime As DateTime
                myDateTime = New DateTime(creatimYear, creatimMonth, creatimDay, _
                   creatimHour, creatimMinute, creatimSecond)
                For hi = 0 To 1
                    If hi = 0 Then
                        headerstr = "{\header\pard\ql\plain\f" & getFontTableID(Trim(fontName))
                    Else
                        headerstr = "{\headerf\pard\ql\plain\f" & getFontTableID(Trim(fontName))
                    End If
                    headerstr = headerstr & "\fs" & CInt(2 * fontSizeActual)
                    ' The tab stop sits five font sizes short of the text's right edge to leave
                    ' room for "Page n". Example: 5.78 in of text at 10 pt gives 5.78 - 50/72 =
                    ' 5.08 in, written as \tx7320.
                    headerstr = headerstr & "\tx" & CInt((m_currentTextWidthInInches - 5 * fontSizeActual * m_pointToInch) * m_inchToTwip)
                    ' FormatDateTime follows the current culture, so the date text depends on the
                    ' machine's regional settings.
                    headerstr = headerstr & " " & FormatDateTime(myDateTime, DateFormat.GeneralDate) & "\tab Page \chpgn\par "
                    ' Backslashes in the path are doubled so they are not read as RTF control
                    ' words.
                    headerstr = headerstr & expandFilename(filename) & "\par}"
                    .WriteLine(headerstr)
                Next hi
            End If

            ' Store bullet indentation default - this calculated value is used later in list bullets and numbers
            m_currentBulletNumberIndentInInches = m_defaultBulletNumberIndentInInches

            ' Now push out the colour table
            .WriteLine("{\colortbl")
            For i = 0 To UBound(m_colourTable)
                headerstr = "\red" & m_colourTable(i, 0).ToString() & _
                        "\green" & m_colourTable(i, 1).ToString() & _
                        "\blue" & m_colourTable(i, 2).ToString() & ";"
                ' The brace closing \colortbl is added to the last row, so every row from 0 to the
                ' upper bound is written.
                If i = UBound(m_colourTable) Then headerstr = headerstr & "}"
                .WriteLine(headerstr)
            Next i

        End With
        Catch
            commonCreateFile.Dispose()
            Throw
        End Try

        Return commonCreateFile
    End Function

#End Region

#Region " Close and Manage RTF File "

    ''' <summary>
    ''' Any TextWriter is accepted, not only the StreamWriter from createFile; Nothing or any other
    ''' type throws ArgumentException.
    ''' </summary>
    Private Function getTextWriter(ByVal fileObjIn As Object) As System.IO.TextWriter

        ' Check and set file writer reference
        If Not (fileObjIn Is Nothing) AndAlso TypeOf fileObjIn Is System.IO.TextWriter Then
            Return DirectCast(fileObjIn, System.IO.TextWriter)
        End If

        ' Throw an exception
        Throw New ArgumentException(My.Resources.InvalidFileObjectType, "fileObj")

    End Function

    ''' <summary>
    ''' Example: C:\temp\report.rtf becomes C:\\temp\\report.rtf. Only backslashes are changed.
    ''' </summary>
    Private Function expandFilename(ByVal filename As String) As String

        ' Extend filename for ensuring windows e.g. \sooo.file sub-filenames are handled correctly for RTF formats
        Dim expandedFilename As String = ""

        ' Break the filename up into segments looking for single backslash
        Dim k As Long
        For k = 1 To Len(Trim(filename))
            If Mid(Trim(filename), k, 1) = "\" Then
                expandedFilename = expandedFilename & "\\"
            Else
                expandedFilename = expandedFilename & Mid(Trim(filename), k, 1)
            End If
        Next k

        Return expandedFilename

    End Function

    ''' <summary>
    ''' Writes the brace that closes the "{\rtf1" group opened by createFile, then flushes, closes
    ''' and disposes the writer and clears the caller's reference. Bullet, numbering, margin and
    ''' indent state is reset; the next createFile sets the paper size again.
    ''' </summary>
    Public Sub close(ByRef fileObjIn As Object)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Write a closing RTF document "}" and then close and tidy up
        fileObj.WriteLine("}")
        fileObj.Flush()
        fileObj.Close()
        fileObj.Dispose()
        fileObjIn = Nothing

        ' Reset defaults on file close
        resetAllNumberingStartsAndStyles()
        resetAllBulletStyles()
        m_currentLeftMarginInInches = m_defaultLeftMarginInInches
        m_currentRightMarginInInches = m_defaultRightMarginInInches
        m_currentTopMarginInInches = m_defaultTopMarginInInches
        m_currentBottomMarginInInches = m_defaultBottomMarginInInches
        m_currentLeftIndentInInches = 0
        m_currentRightIndentInInches = 0
        m_currentBulletNumberIndentInInches = m_defaultBulletNumberIndentInInches

    End Sub

    ''' <summary>
    ''' Text width is the paper width less both margins and both indents. It feeds the header tab
    ''' stop, table widths and the bullet indent limit. Example: A4 portrait with 1.25 in margins
    ''' and no indent gives about 5.78 in.
    ''' </summary>
    Private Sub updateCurrentTextWidth()

        m_currentTextWidthInInches = m_currentPaperWidthInInches - m_currentLeftMarginInInches - _
                m_currentRightMarginInInches - m_currentLeftIndentInInches - m_currentRightIndentInInches

    End Sub

#End Region

#Region " Set Page Attributes "

    ''' <summary>
    ''' Each margin argument has three meanings: 0 restores the default, a negative value (the -1
    ''' default) keeps the current margin, and a positive value is taken in inches.
    ''' </summary>
    Public Sub setMargins(ByVal fileObjIn As Object, Optional ByVal leftMargin As Double = -1, Optional ByVal rightMargin As Double = -1, _
            Optional ByVal topMargin As Double = -1, Optional ByVal bottomMargin As Double = -1)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set current margins if they make sense and reject anything that cannot fit on a page
        Dim leftMargin1 As Double, rightMargin1 As Double, topMargin1 As Double, bottomMargin1 As Double
        If leftMargin = 0 Then
            leftMargin1 = m_defaultLeftMarginInInches
        ElseIf leftMargin < 0 Then
            leftMargin1 = m_currentLeftMarginInInches
        Else
            leftMargin1 = leftMargin
        End If
        If rightMargin = 0 Then
            rightMargin1 = m_defaultRightMarginInInches
        ElseIf rightMargin < 0 Then
            rightMargin1 = m_currentRightMarginInInches
        Else
            rightMargin1 = rightMargin
        End If
        If topMargin = 0 Then
            topMargin1 = m_defaultTopMarginInInches
        ElseIf topMargin < 0 Then
            topMargin1 = m_currentTopMarginInInches
        Else
            topMargin1 = topMargin
        End If
        If bottomMargin = 0 Then
            bottomMargin1 = m_defaultBottomMarginInInches
        ElseIf bottomMargin < 0 Then
            bottomMargin1 = m_currentBottomMarginInInches
        Else
            bottomMargin1 = bottomMargin
        End If
        ' Now set new margins checking new ones fall in printable text area otherwise ignore parameter

        If leftMargin1 + rightMargin1 < m_currentPaperWidthInInches Then
            ' A pair is applied only when its resolved total is less than the paper size in that
            ' direction; otherwise both sides are dropped together with no error. Example: on A4
            ' portrait, about 8.28 in wide, left 4 and right 4.5 sum to 8.5, so neither is
            ' written. Indents are not part of this check.
            If leftMargin >= 0 Then
                m_currentLeftMarginInInches = leftMargin1
                fileObj.WriteLine("\margl" & CInt(m_currentLeftMarginInInches * m_inchToTwip))
            End If
            If rightMargin >= 0 Then
                m_currentRightMarginInInches = rightMargin1
                fileObj.WriteLine("\margr" & CInt(m_currentRightMarginInInches * m_inchToTwip))
            End If
        End If
        ' The same rule applies to top and bottom, measured against the paper height.
        If topMargin1 + bottomMargin1 < m_currentPaperHeightInInches Then
            If topMargin >= 0 Then
                m_currentTopMarginInInches = topMargin1
                fileObj.WriteLine("\margt" & CInt(m_currentTopMarginInInches * m_inchToTwip))
            End If
            If bottomMargin >= 0 Then
                m_currentBottomMarginInInches = bottomMargin1
                fileObj.WriteLine("\margb" & CInt(m_currentBottomMarginInInches * m_inchToTwip))
            End If
        End If

        ' Now put the current text width into defaults - this calculated value is used later in header and table
        updateCurrentTextWidth()

    End Sub

    ''' <summary>
    ''' Unlike setMargins, 0 is a real indent here, and only a negative value keeps the current one.
    ''' A new pair is applied only when both margins plus both indents stay under the paper width.
    ''' </summary>
    Public Sub setIndent(ByVal fileObjIn As Object, Optional ByVal leftIndent As Double = -1, Optional ByVal rightIndent As Double = -1)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set current indents if they make sense and reject anything that cannot fit on a page
        Dim leftIndent1 As Double, rightIndent1 As Double
        If leftIndent >= 0 Then
            leftIndent1 = leftIndent
        Else
            leftIndent1 = m_currentLeftIndentInInches
        End If
        If rightIndent >= 0 Then
            rightIndent1 = rightIndent
        Else
            rightIndent1 = m_currentRightIndentInInches
        End If
        ' Now set new indents
        If m_currentLeftMarginInInches + leftIndent1 + m_currentRightMarginInInches + rightIndent1 < m_currentPaperWidthInInches Then
            If leftIndent >= 0 Then
                m_currentLeftIndentInInches = leftIndent1
                ' \lin and \rin are paragraph properties, so a later \pard clears them in the
                ' document while the stored indents remain; bullets and tables keep using the
                ' stored values.
                fileObj.WriteLine("\lin" & CInt(m_currentLeftIndentInInches * m_inchToTwip))
            End If
            If rightIndent >= 0 Then
                m_currentRightIndentInInches = rightIndent1
                fileObj.WriteLine("\rin" & CInt(m_currentRightIndentInInches * m_inchToTwip))
            End If
        End If

        ' Now put the current text width into defaults - this calculated value is used later in header and table
        updateCurrentTextWidth()

    End Sub

    ''' <summary>
    ''' Any RGB is approximated by the nearest table row. Example: (200, 0, 0) becomes Red, row 262,
    ''' at distance 55.
    ''' </summary>
    Public Sub setBackgroundColour(ByVal fileObjIn As Object, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new background colour
        fileObj.WriteLine("\cb" & getColourTableIDByRGB(red, green, blue))

    End Sub

    ''' <summary>
    ''' An unknown name writes \cb0, the Black row.
    ''' </summary>
    Public Sub setBackgroundColour(ByVal fileObjIn As Object, ByVal name As String)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new background colour
        fileObj.WriteLine("\cb" & getColourTableIDByName(name))

    End Sub

    Public Sub setForegroundColour(ByVal fileObjIn As Object, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new fore colour
        fileObj.WriteLine("\cf" & getColourTableIDByRGB(red, green, blue))

    End Sub

    Public Sub setForegroundColour(ByVal fileObjIn As Object, ByVal name As String)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new fore colour
        fileObj.WriteLine("\cf" & getColourTableIDByName(name))

    End Sub

    Public Sub setFontTypeface(ByVal fileObjIn As Object, ByVal fontName As String)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new font typeface
        fileObj.WriteLine("\f" & getFontTableID(fontName))

    End Sub

    ''' <summary>
    ''' \fs takes half-points, and CInt rounds halves to even, so 10.25 pt writes \fs20 and 10.75 pt
    ''' writes \fs22.
    ''' </summary>
    Public Sub setFontSize(ByVal fileObjIn As Object, ByVal fontSize As Double)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new font size
        fileObj.WriteLine("\fs" & CInt(fontSize * 2))

    End Sub

    Public Sub setFontStyle(ByVal fileObjIn As Object, Optional ByVal bold As Boolean = False, Optional ByVal italic As Boolean = False, Optional ByVal underline As Boolean = False, Optional ByVal strikeout As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new font style using the supplied booleans
        Dim fontStyleString As String = ""
        fontStyleString = extractFormattingFromBooleans(bold, italic, underline, strikeout)
        fileObj.WriteLine(fontStyleString)

    End Sub

    ''' <summary>
    ''' The list is split on ";". Style and colour words are kept; font names, sizes and
    ''' justification words are dropped.
    ''' </summary>
    Public Sub setFontStyle(ByVal fileObjIn As Object, ByVal fontStyle As String)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new font style using style list string and ignoring changes to typeface, font size and text-justify
        Dim fontStyleString As String = ""
        Dim fontStyleUnit As String = ""
        Dim fontStyles As String()
        Dim i As Integer
        fontStyles = Split(fontStyle, m_formatDelimiter, -1, CompareMethod.Text)
        For i = 0 To UBound(fontStyles)
            fontStyleUnit = extractFormattingFromString(fontStyles(i), True, True, True, False)
            If Len(Trim(fontStyleUnit)) > 0 Then fontStyleString = fontStyleString & fontStyleUnit
        Next i
        fileObj.WriteLine(fontStyleString)

    End Sub

    ''' <summary>
    ''' All four style flags are always written, so omitted ones switch that style off rather than
    ''' leaving it unchanged.
    ''' </summary>
    Public Sub setFontFormatting(ByVal fileObjIn As Object, ByVal fontName As String, ByVal fontSize As Double, _
            Optional ByVal bold As Boolean = False, Optional ByVal italic As Boolean = False, _
            Optional ByVal underline As Boolean = False, Optional ByVal strikeout As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new font formatting using the supplied booleans
        Dim fontFormattingString As String = ""
        fontFormattingString = fontFormattingString & "\f" & getFontTableID(fontName)
        fontFormattingString = fontFormattingString & "\fs" & CInt(fontSize * 2)
        fontFormattingString = fontFormattingString & extractFormattingFromBooleans(bold, italic, underline, strikeout)
        fileObj.WriteLine(fontFormattingString)

    End Sub

    ''' <summary>
    ''' Name and size come from their own arguments; fontStyle supplies only style and colour words.
    ''' </summary>
    Public Sub setFontFormatting(ByVal fileObjIn As Object, ByVal fontName As String, ByVal fontSize As Double, ByVal fontStyle As String)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new font formatting using its constituent string objects allowing the user to define a list
        Dim fontFormattingString As String = "", fontFormattingUnit As String = ""
        Dim fontFormattingUnits As String(), i As Integer
        fontFormattingString = fontFormattingString & "\f" & getFontTableID(fontName)
        fontFormattingString = fontFormattingString & "\fs" & CInt(fontSize * 2)
        fontFormattingUnits = Split(fontStyle, m_formatDelimiter, -1, CompareMethod.Text)
        For i = 0 To UBound(fontFormattingUnits)
            fontFormattingUnit = extractFormattingFromString(fontFormattingUnits(i), True, True, True)
            If Len(Trim(fontFormattingUnit)) > 0 Then fontFormattingString = fontFormattingString & fontFormattingUnit
        Next i
        fileObj.WriteLine(fontFormattingString)

    End Sub

    Public Sub setFontFormatting(ByVal fileObjIn As Object, ByVal fontFormatting As String)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Set new font formatting of any kind using a list of formatting types
        Dim fontFormattingString As String = ""
        Dim fontFormattingUnit As String = ""
        Dim fontFormattings As String()
        Dim i As Integer
        fontFormattingString = ""
        fontFormattings = Split(fontFormatting, m_formatDelimiter, -1, CompareMethod.Text)
        For i = 0 To UBound(fontFormattings)
            ' Allow font name and size changes but ignore any justification changes
            fontFormattingUnit = extractFormattingFromString(fontFormattings(i), False, False, True)
            ' Font names and sizes in the list take effect here, and justification words are
            ' dropped. A non-numeric unit that matches no keyword is taken as a font name.
            If Len(Trim(fontFormattingUnit)) > 0 Then fontFormattingString = fontFormattingString & fontFormattingUnit
        Next i
        fileObj.WriteLine(fontFormattingString)

    End Sub

    ''' <summary>
    ''' Every attribute is written either on or off, so the result fully replaces the four styles.
    ''' The trailing space ends each control word so following text is not read as part of it.
    ''' </summary>
    Private Function extractFormattingFromBooleans(ByVal bold As Boolean, ByVal italic As Boolean, ByVal underline As Boolean, ByVal strikeout As Boolean) As String

        ' Set new font style using the supplied booleans
        extractFormattingFromBooleans = ""
        If bold Then
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\b "
        Else
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\b0 "
        End If
        If italic Then
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\i "
        Else
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\i0 "
        End If
        If underline Then
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\ul "
        Else
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\ul0 "
        End If
        If strikeout Then
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\strike "
        Else
            extractFormattingFromBooleans = extractFormattingFromBooleans & "\strike0 "
        End If

    End Function

    ''' <summary>
    ''' Each unit is tested by prefix in a fixed order and the first match wins, so the order
    ''' matters when adding a keyword. The NO forms cannot clash with the one-letter tests because
    ''' they start with N. A numeric unit is a size, and any other unmatched unit is a font name.
    ''' </summary>
    Private Function extractFormattingFromString(ByVal fontFormatting As String, Optional ByVal ignoreFontName As Boolean = False, _
            Optional ByVal ignoreFontSize As Boolean = False, Optional ByVal ignoreJustify As Boolean = False, _
            Optional ByVal ignoreColours As Boolean = False) As String

        ' Set new font formatting using a list of formatting types
        Dim rgbString As String = ""
        ' Returns an empty string when the unit's category is ignored; callers test the length
        ' before appending.
        extractFormattingFromString = ""

        ' Decode in the order b, bold, i, italic, u, underline, s, strikeout, left, centre, right, just, fg_, bg_, font-name, font-size
        If InStr(1, UCase(Trim(fontFormatting)), "B", CompareMethod.Text) = 1 And InStr(1, UCase(Trim(fontFormatting)), "BG_", CompareMethod.Text) <> 1 Then
            extractFormattingFromString = extractFormattingFromString & "\b "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "NOR", CompareMethod.Text) = 1 Then
            extractFormattingFromString = extractFormattingFromString & "\b0 "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "I", CompareMethod.Text) = 1 Then
            extractFormattingFromString = extractFormattingFromString & "\i "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "NOI", CompareMethod.Text) = 1 Then
            extractFormattingFromString = extractFormattingFromString & "\i0 "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "U", CompareMethod.Text) = 1 Then
            extractFormattingFromString = extractFormattingFromString & "\ul "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "NOU", CompareMethod.Text) = 1 Then
            extractFormattingFromString = extractFormattingFromString & "\ul0 "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "S", CompareMethod.Text) = 1 Then
            extractFormattingFromString = extractFormattingFromString & "\strike "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "NOS", CompareMethod.Text) = 1 Then
            extractFormattingFromString = extractFormattingFromString & "\strike0 "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "LEFT", CompareMethod.Text) = 1 Then
            If Not ignoreJustify Then extractFormattingFromString = extractFormattingFromString & "\ql "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "CENT", CompareMethod.Text) = 1 Then
            If Not ignoreJustify Then extractFormattingFromString = extractFormattingFromString & "\qc "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "RIGH", CompareMethod.Text) = 1 Then
            If Not ignoreJustify Then extractFormattingFromString = extractFormattingFromString & "\qr "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "JUST", CompareMethod.Text) = 1 Then
            If Not ignoreJustify Then extractFormattingFromString = extractFormattingFromString & "\qj "
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "FG_", CompareMethod.Text) = 1 Then
            If Not ignoreColours Then
                rgbString = decodeColourFormattingFromString(Trim(fontFormatting), True)
                If Len(Trim(rgbString)) > 0 Then extractFormattingFromString = extractFormattingFromString & rgbString
            End If
        ElseIf InStr(1, UCase(Trim(fontFormatting)), "BG_", CompareMethod.Text) = 1 Then
            If Not ignoreColours Then
                rgbString = decodeColourFormattingFromString(Trim(fontFormatting), False)
                If Len(Trim(rgbString)) > 0 Then extractFormattingFromString = extractFormattingFromString & rgbString
            End If
        ElseIf IsNumeric(Trim(fontFormatting)) Then
            ' Assume font-size if numeric
            If CInt(fontFormatting) > 0 Then
                If Not ignoreFontSize Then extractFormattingFromString = extractFormattingFromString & "\fs" & CInt(CDbl(Trim(fontFormatting)) / 5) & " "
            End If
        Else
            ' Assume font name otherwise
            If Not ignoreFontName Then extractFormattingFromString = extractFormattingFromString & "\f" & getFontTableID(Trim(fontFormatting)) & " "
        End If

    End Function

    ''' <summary>
    ''' "_RGB" anywhere selects the numeric form; otherwise the text after the first underscore is
    ''' taken as a colour name. Example: "FG_RGB(255,0,0)" writes \cf262 (Red) and "FG_Navy" writes
    ''' \cf257. An unknown name or malformed triple ends up as row 0, Black.
    ''' </summary>
    Private Function decodeColourFormattingFromString(ByVal colourString As String, Optional ByVal foreColour As Boolean = True) As String

        ' Convert a user string defining the extract colour into a colour table reference string
        Dim colourTableID As String = ""
        decodeColourFormattingFromString = ""

        ' Scan for duplicate string formats - e.g. if _RGB(xx, xx, xx) or _Red
        If InStr(1, colourString, "_RGB", CompareMethod.Text) > 0 Then
            Dim red As Long, green As Long, blue As Long
            ' Adding 4 skips the characters of "_RGB", so the bracketed part starts the string.
            extractRGBFromString(Mid(colourString, InStr(1, colourString, "_RGB", CompareMethod.Text) + 4), red, green, blue)
            colourTableID = getColourTableIDByRGB(red, green, blue).ToString
        Else
            Dim seperatorPos As Long, colourNameString As String
            seperatorPos = InStr(1, colourString, "_", CompareMethod.Text)
            colourNameString = Mid(colourString, seperatorPos + 1)
            colourTableID = getColourTableIDByName(Trim(colourNameString)).ToString
        End If

        If Len(Trim(colourTableID)) > 0 Then
            If foreColour Then
                decodeColourFormattingFromString = "\cf" & colourTableID & " "
            Else
                decodeColourFormattingFromString = "\cb" & colourTableID & " "
            End If
        End If

    End Function

    ''' <summary>
    ''' The string must be "(r,g,b)", with the brackets first and last and exactly three parts, each
    ''' a whole number from 0 to 255. Spaces around the numbers are accepted. Any failure leaves all
    ''' three at 0.
    ''' </summary>
    Private Sub extractRGBFromString(ByVal RGBStr As String, ByRef red As Long, ByRef green As Long, ByRef blue As Long)

        Dim commaPos1 As Long = 0, commaPos2 As Long = 0, bracket1 As Long = 0, bracket2 As Long = 0
        Dim rgbString As String = ""

        ' Extract rgb components from user string and return to caller
        rgbString = Trim(RGBStr)
        red = 0 : green = 0 : blue = 0
        bracket1 = InStr(1, rgbString, "(", CompareMethod.Text)
        bracket2 = InStr(1, rgbString, ")", CompareMethod.Text)
        If bracket1 = 1 And bracket2 = Len(Trim(rgbString)) Then

            ' Get into position to look for the commas; should be the end of the input string now returned
            Dim rgbComponents() As String = Split(Mid(rgbString, bracket1 + 1, Len(rgbString) - 2), ",", -1, CompareMethod.Text)

            ' Now carefully check strings found; should only be numeric and with no other characters 
            If UBound(rgbComponents) = 2 Then
                ' All three are checked before any is assigned, so a partly valid triple still
                ' yields black rather than a mixed colour.
                If validRGBInteger(rgbComponents(0)) And validRGBInteger(rgbComponents(1)) And validRGBInteger(rgbComponents(2)) Then
                    red = CLng(rgbComponents(0))
                    green = CLng(rgbComponents(1))
                    blue = CLng(rgbComponents(2))
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' IsNumeric alone accepts forms such as "1E2" or "12.5", so the exponent letter and FEA's
    ''' decimal separator are rejected explicitly. FEA must be set for this check.
    ''' </summary>
    Private Function validRGBInteger(ByVal colourIntegerStr As String) As Boolean

        ' Check the colour substring to see if it is a legal number
        validRGBInteger = True
        If IsNumeric(colourIntegerStr) Then
            If InStr(1, colourIntegerStr, FEA.DecimalSeparator, CompareMethod.Text) = 0 And InStr(1, colourIntegerStr, "E", CompareMethod.Text) = 0 Then
                ' Check against any invalid values
                If CLng(colourIntegerStr) < 0 Or CLng(colourIntegerStr) > 255 Then validRGBInteger = False
            Else
                validRGBInteger = False
            End If
        Else
            validRGBInteger = False
        End If

    End Function

    ''' <summary>
    ''' \pard resets paragraph formatting in the document, including indents and justification, but
    ''' none of the stored margin, indent or bullet fields change.
    ''' </summary>
    Public Sub paragraphDefaults(ByVal fileObjIn As Object)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Reset text to document default
        fileObj.WriteLine("\pard")

    End Sub

    ''' <summary>
    ''' \plain resets character formatting in the document to its defaults; stored state here is
    ''' unaffected.
    ''' </summary>
    Public Sub resetFontCharacterFormatting(ByVal fileObjIn As Object)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Reset document level character attributes to document default
        fileObj.WriteLine("\plain")

    End Sub

#End Region

#Region " Write to RTF File "

    ''' <summary>
    ''' Empty text writes nothing, not even its formatting. Write adds no line break, so consecutive
    ''' calls continue the same paragraph, and the text is not escaped, so RTF control words in it
    ''' take effect. isolatedText wraps the output in a group so its formatting ends with it.
    ''' </summary>
    Public Sub write(ByVal fileObjIn As Object, ByVal text As String, Optional ByVal bold As Boolean = False, _
            Optional ByVal italic As Boolean = False, Optional ByVal underline As Boolean = False, _
            Optional ByVal strikeout As Boolean = False, Optional ByVal withFormatting As Boolean = False, _
            Optional ByVal isolatedText As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Add boolean formatting to the text writing string and put out to file
        Dim writeString As String = ""

        ' Check if text is present
        If Len(text) > 0 Then
            ' Add isolation bracket
            If isolatedText Then writeString = writeString & "{"
            ' Add simple text formatting 
            If withFormatting Then writeString = writeString & extractFormattingFromBooleans(bold, italic, underline, strikeout)
            writeString = writeString & text
            ' Add closing bracket if isolated
            If isolatedText Then writeString = writeString & "}"
            ' Write it out!
            fileObj.Write(writeString)
        End If

    End Sub

    ''' <summary>
    ''' withFormatting defaults to True here, unlike the Boolean overload. Font and size come from
    ''' their own arguments; fontStyle supplies only style and colour words.
    ''' </summary>
    Public Sub write(ByVal fileObjIn As Object, ByVal text As String, ByVal fontName As String, ByVal fontSize As Double, ByVal fontStyle As String, _
            Optional ByVal withFormatting As Boolean = True, Optional ByVal isolatedText As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Add boolean formatting to the text writing string and put out to file
        Dim i As Integer = 0, fontFormattingUnit As String = ""
        Dim writeString As String = ""

        ' Check if text is present
        If Len(text) > 0 Then
            ' Add isolation bracket
            If isolatedText Then writeString = writeString & "{"
            ' Set new font formatting using the supplied booleans
            If withFormatting Then
                ' First the font name
                writeString = writeString & "\f" & getFontTableID(fontName)
                writeString = writeString & "\fs" & CInt(fontSize * 2)
                ' Extract the individual formatting keywords
                Dim fontFormattingUnits() As String = Split(fontStyle, m_formatDelimiter, -1, CompareMethod.Text)
                ' Put out the formatting strings in general format
                For i = 0 To UBound(fontFormattingUnits)
                    fontFormattingUnit = extractFormattingFromString(fontFormattingUnits(i), True, True, True)
                    If Len(Trim(fontFormattingUnit)) > 0 Then writeString = writeString & fontFormattingUnit
                Next i
            End If
            writeString = writeString & text
            ' Add closing bracket if isolated
            If isolatedText Then writeString = writeString & "}"
            ' Write it out!
            fileObj.Write(writeString)
        End If

    End Sub

    ''' <summary>
    ''' The list may change font and size as well as style; justification words are dropped.
    ''' </summary>
    Public Sub write(ByVal fileObjIn As Object, ByVal text As String, ByVal fontFormatting As String, _
            Optional ByVal withFormatting As Boolean = True, Optional ByVal isolatedText As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Add boolean formatting to the text writing string and put out to file
        Dim i As Integer = 0, fontFormattingUnit As String = ""
        Dim writeString As String = ""

        ' Check if text is present
        If Len(text) > 0 Then
            ' Add isolation bracket
            If isolatedText Then writeString = writeString & "{"
            ' Set new font formatting using a list of formatting types
            If withFormatting Then
                Dim fontFormattingUnits() As String = Split(fontFormatting, m_formatDelimiter, -1, CompareMethod.Text)
                For i = 0 To UBound(fontFormattingUnits)
                    ' Allow font name and size changes but ignore any justification changes
                    fontFormattingUnit = extractFormattingFromString(fontFormattingUnits(i), False, False, True)
                    If Len(Trim(fontFormattingUnit)) > 0 Then writeString = writeString & fontFormattingUnit
                Next i
            End If
            writeString = writeString & text
            ' Add closing bracket if isolated
            If isolatedText Then writeString = writeString & "}"
            ' Write it out!
            fileObj.Write(writeString)
        End If

    End Sub

    ''' <summary>
    ''' Ends the paragraph with \par. An empty line writes nothing at all, so use newLine for a
    ''' blank line. Style and justify apply only when withFormatting is True.
    ''' </summary>
    Public Sub writeLine(ByVal fileObjIn As Object, ByVal line As String, Optional ByVal bold As Boolean = False, _
            Optional ByVal italic As Boolean = False, Optional ByVal underline As Boolean = False, _
            Optional ByVal strikeout As Boolean = False, Optional ByVal justify As String = "", _
            Optional ByVal withFormatting As Boolean = False, Optional ByVal isolatedLine As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Add boolean and justification formatting to the output line string and put out to file
        Dim lineString As String = ""

        ' Check if text is present
        If Len(line) > 0 Then
            If isolatedLine Then lineString = lineString & "{"
            If withFormatting Then
                ' Extract text formatting and justification keywords and add to output line
                lineString = lineString & extractFormattingFromBooleans(bold, italic, underline, strikeout)
                lineString = lineString & justifyRTF(justify)
            End If
            lineString = lineString & line & "\par"
            If isolatedLine Then lineString = lineString & "}"
        End If
        If Len(lineString) > 0 Then fileObj.WriteLine(lineString)

    End Sub

    ''' <summary>
    ''' withFormatting defaults to False, so fontName, fontSize, fontStyle and justify are ignored
    ''' unless the caller passes True.
    ''' </summary>
    Public Sub writeLine(ByVal fileObjIn As Object, ByVal line As String, ByVal fontName As String, ByVal fontSize As Double, ByVal fontStyle As String, _
            Optional ByVal justify As String = "", Optional ByVal withFormatting As Boolean = False, Optional ByVal isolatedLine As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Extract the individual formatting keywords - using boolean calls so ignore fonts and justification
        Dim i As Integer = 0, fontFormattingUnit As String = ""
        Dim lineString As String = ""

        ' Check if text is present
        If Len(line) > 0 Then
            If isolatedLine Then lineString = lineString & "{"
            If withFormatting Then
                lineString = lineString & "\f" & getFontTableID(fontName)
                lineString = lineString & "\fs" & CInt(fontSize * 2)
                Dim fontFormattingUnits() As String = Split(fontStyle, m_formatDelimiter, -1, CompareMethod.Text)
                For i = 0 To UBound(fontFormattingUnits)
                    fontFormattingUnit = extractFormattingFromString(fontFormattingUnits(i), True, True, True)
                    If Len(Trim(fontFormattingUnit)) > 0 Then lineString = lineString & fontFormattingUnit
                Next i
                ' Add justification keyword
                lineString = lineString & justifyRTF(justify)
            End If
            lineString = lineString & line & "\par"
            If isolatedLine Then lineString = lineString & "}"
        End If
        If Len(lineString) > 0 Then fileObj.WriteLine(lineString)

    End Sub

    ''' <summary>
    ''' fontFormatting and justify also take effect only when withFormatting is True.
    ''' </summary>
    Public Sub writeLine(ByVal fileObjIn As Object, ByVal line As String, ByVal fontFormatting As String, _
            Optional ByVal justify As String = "", Optional ByVal withFormatting As Boolean = False, _
            Optional ByVal isolatedLine As Boolean = False)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Extract the individual formatting keywords
        Dim i As Integer = 0, fontFormattingUnit As String = ""
        Dim lineString As String = ""

        ' Check if text is present
        If Len(line) > 0 Then
            If isolatedLine Then lineString = lineString & "{"
            If withFormatting Then
                Dim fontFormattingUnits() As String = Split(fontFormatting, m_formatDelimiter, -1, CompareMethod.Text)
                For i = 0 To UBound(fontFormattingUnits)
                    ' Allow font name and size changes but ignore any justification changes
                    fontFormattingUnit = extractFormattingFromString(fontFormattingUnits(i), False, False, True)
                    If Len(Trim(fontFormattingUnit)) > 0 Then lineString = lineString & fontFormattingUnit
                Next i
                ' Add justification keyword
                lineString = lineString & justifyRTF(justify)
            End If
            lineString = lineString & line & "\par"
            If isolatedLine Then lineString = lineString & "}"
        End If
        If Len(lineString) > 0 Then fileObj.WriteLine(lineString)

    End Sub

    ''' <summary>
    ''' Matches by prefix after trimming, so "Centre", "Center", "Right" and "Justified" all work.
    ''' Anything else returns an empty string and leaves justification unchanged.
    ''' </summary>
    Private Function justifyRTF(ByVal justify As String) As String

        If InStr(1, Trim(UCase(justify)), "LEFT", CompareMethod.Text) = 1 Then
            justifyRTF = "\ql "
        ElseIf InStr(1, Trim(UCase(justify)), "RIGH", CompareMethod.Text) = 1 Then
            justifyRTF = "\qr "
        ElseIf InStr(1, Trim(UCase(justify)), "CENT", CompareMethod.Text) = 1 Then
            justifyRTF = "\qc "
        ElseIf InStr(1, Trim(UCase(justify)), "JUST", CompareMethod.Text) = 1 Then
            justifyRTF = "\qj "
        Else
            justifyRTF = ""
        End If

    End Function

    ''' <summary>
    ''' An unrecognised value writes an empty line, which RTF ignores.
    ''' </summary>
    Public Sub setTextJustify(ByVal fileObjIn As Object, ByVal justify As String)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        fileObj.WriteLine(justifyRTF(justify))

    End Sub

    Public Sub newLine(ByVal fileObjIn As Object)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Insert a new line in the output RTF
        fileObj.WriteLine("\par")

    End Sub

    Public Sub newPage(ByVal fileObjIn As Object)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Insert a new page in the output RTF
        fileObj.WriteLine("\page")

    End Sub

#End Region

#Region " Insert Bullets and Numbering "

    ''' <summary>
    ''' Not tied to a file. A value is accepted only when it is under 75% of the current text width,
    ''' and it is then raised to at least the 0.5 in default. Example: with 5.78 in of text the
    ''' limit is 4.33 in; 0.3 stores 0.5, and 5 is ignored, keeping the previous value. Before the
    ''' first createFile the text width is 0, so every non-negative value is ignored.
    ''' </summary>
    Public Sub setBulletNumberingIndent(Optional ByVal indent As Double = 0.5)

        ' Set current indents if they make sense and reject anything that cannot fit reasonably on page width
        ' Use maximum of 75% of currently defined text width
        If indent < 0.75 * currentTextWidthInInches Then
            ' Only apply the indent if indent > default value 
            If indent > m_defaultBulletNumberIndentInInches Then
                m_currentBulletNumberIndentInInches = indent
            Else
                m_currentBulletNumberIndentInInches = m_defaultBulletNumberIndentInInches
            End If
        End If

    End Sub

    ''' <summary>
    ''' Levels outside 1 to 4 and unmatched names are ignored silently, unlike the bulletNStyle
    ''' setters, which throw. "Default" anywhere in the text, or a blank style, restores Black
    ''' Circle, White Circle, Black Square and White Square for levels 1 to 4.
    ''' </summary>
    Public Sub setBulletStyle(ByVal style As String, Optional ByVal level As Integer = 1)

        Dim match As Boolean = False, i As Integer, j As Integer, k As Integer, counter As Integer = 0

        ' Check the new level 
        If level >= 1 And level <= 4 Then

            If InStr(1, style, "Default", CompareMethod.Text) > 0 Or Len(Trim(style)) = 0 Then
                ' Default settings
                Select Case level
                    Case 1 : m_bullet1Style = m_bulletStyles(0) : Exit Sub
                    Case 2 : m_bullet2Style = m_bulletStyles(1) : Exit Sub
                    Case 3 : m_bullet3Style = m_bulletStyles(4) : Exit Sub
                    Case 4 : m_bullet4Style = m_bulletStyles(5) : Exit Sub
                End Select
            End If

            Dim searchString() As String = Split(UCase(style), " ", -1, CompareMethod.Text)

            For i = 0 To UBound(m_bulletStyles)
                Dim compareString() As String = Split(UCase(m_bulletStyles(i)), " ", -1, CompareMethod.Text)
                ' Names match word by word, in any order and ignoring case, but only against
                ' entries with the same number of words. Example: "square white" selects White
                ' Square, while "circle" alone matches nothing.
                If UBound(searchString) = UBound(compareString) Then
                    counter = 0
                    For j = 0 To UBound(searchString)
                        For k = 0 To UBound(compareString)
                            If StrComp(searchString(j), compareString(k), CompareMethod.Text) = 0 Then
                                counter = counter + 1
                                Exit For
                            End If
                        Next k
                        ' A repeated search word counts each time, so "Black Black" matches Black
                        ' Circle, the first two-word entry containing Black.
                        If counter = UBound(searchString) + 1 Then
                            match = True
                            Exit For
                        End If
                    Next j
                End If
                If match Then
                    Select Case level
                        Case 1 : m_bullet1Style = m_bulletStyles(i) : Exit For
                        Case 2 : m_bullet2Style = m_bulletStyles(i) : Exit For
                        Case 3 : m_bullet3Style = m_bulletStyles(i) : Exit For
                        Case 4 : m_bullet4Style = m_bulletStyles(i) : Exit For
                    End Select
                End If
            Next i

        End If

    End Sub

    Public Sub resetAllBulletStyles()

        setBulletStyle("Default", 1)
        setBulletStyle("Default", 2)
        setBulletStyle("Default", 3)
        setBulletStyle("Default", 4)

    End Sub
    ''' <summary>
    ''' An unknown style gives 0.
    ''' </summary>
    Private Function getBulletUniCode(ByVal style As Object) As Integer

        getBulletUniCode = 0
        For i As Integer = 0 To UBound(m_bulletStyles)
            If StrComp(m_bulletStyles(i), style, CompareMethod.Text) = 0 Then
                getBulletUniCode = m_bulletUniCodes(i)
                Exit For
            End If
        Next i

    End Function

    Public Sub insertBullet(ByVal fileObjIn As Object, ByVal text As String, Optional ByVal level As Integer = 1)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Write a bullet by first using the bullet font style - largely insensitive to other end user formatting
        Dim bulletString As String = ""
        bulletString = bulletString & "{{\f" & getFontTableID("Arial") & "\uc1\u"
        Select Case level
            Case 1 : bulletString = bulletString & getBulletUniCode(m_bullet1Style)
            Case 2 : bulletString = bulletString & getBulletUniCode(m_bullet2Style)
            Case 3 : bulletString = bulletString & getBulletUniCode(m_bullet3Style)
            Case 4 : bulletString = bulletString & getBulletUniCode(m_bullet4Style)
        End Select
        ' The inner group closes after the tab, so the font change covers only the bullet; the
        ' indents and text belong to the outer group.
        bulletString = bulletString & "?\tab}" & formatBulletNumberingIndents(level)
        bulletString = bulletString & " " & RTrim(text)
        bulletString = bulletString & "\par}"
        fileObj.WriteLine(bulletString)

    End Sub

    ''' <summary>
    ''' The first line hangs back by half the indent, and each level steps in one full indent from
    ''' the current left indent. Example: indent 0.5 in, left indent 0 and level 2 give
    ''' \fi-360\lin1440\rin0.
    ''' </summary>
    Private Function formatBulletNumberingIndents(ByVal level As Integer) As String

        formatBulletNumberingIndents = ""
        formatBulletNumberingIndents = formatBulletNumberingIndents & "\fi-" & CInt(m_currentBulletNumberIndentInInches / 2 * m_inchToTwip).ToString()
        formatBulletNumberingIndents = formatBulletNumberingIndents & "\lin" & CInt((m_currentLeftIndentInInches + m_currentBulletNumberIndentInInches * level) * m_inchToTwip).ToString()
        formatBulletNumberingIndents = formatBulletNumberingIndents & "\rin" & CInt(m_currentRightIndentInInches * m_inchToTwip).ToString()

    End Function

    ''' <summary>
    ''' A start below 1 or a level outside 1 to 4 is ignored, while the numberingNValue properties
    ''' store any value unchecked.
    ''' </summary>
    Public Sub setNumberingStart(ByVal start As Integer, Optional ByVal level As Integer = 1)

        ' Set numbering start level providing params make sense
        If start >= 1 Then
            Select Case level
                Case 1 : m_numbering1Value = start
                Case 2 : m_numbering2Value = start
                Case 3 : m_numbering3Value = start
                Case 4 : m_numbering4Value = start
            End Select
        End If

    End Sub

    Public Sub resetAllNumberingStarts()

        setNumberingStart(1, 1)
        setNumberingStart(1, 2)
        setNumberingStart(1, 3)
        setNumberingStart(1, 4)

    End Sub

    ''' <summary>
    ''' Matching is a case-sensitive search for a table entry inside style, and the first entry in
    ''' table order wins, so "(i)" selects "i)" and "1.1" selects "1.". An unmatched style is
    ''' ignored without error, including through the numberingNStyle setters. "Default" or a blank
    ''' style gives "1.", "i.", "a." and "I." for levels 1 to 4.
    ''' </summary>
    Public Sub setNumberingStyle(ByVal style As String, Optional ByVal level As Integer = 1)

        ' Set numbering style level useing numbering keywords defined in collection
        If level >= 1 And level <= 4 Then

            If InStr(1, style, "Default", CompareMethod.Text) > 0 Or Len(Trim(style)) = 0 Then
                ' Default settings
                Select Case level
                    Case 1 : m_numbering1Style = m_numberingStyles(0) : Exit Sub
                    Case 2 : m_numbering2Style = m_numberingStyles(1) : Exit Sub
                    Case 3 : m_numbering3Style = m_numberingStyles(2) : Exit Sub
                    Case 4 : m_numbering4Style = m_numberingStyles(3) : Exit Sub
                End Select
            End If

            For i As Integer = 0 To UBound(m_numberingStyles)
                If InStr(1, style, m_numberingStyles(i), CompareMethod.Binary) > 0 Then
                    Select Case level
                        Case 1 : m_numbering1Style = m_numberingStyles(i) : Exit Sub
                        Case 2 : m_numbering2Style = m_numberingStyles(i) : Exit Sub
                        Case 3 : m_numbering3Style = m_numberingStyles(i) : Exit Sub
                        Case 4 : m_numbering4Style = m_numberingStyles(i) : Exit Sub
                    End Select
                End If
            Next

        End If

    End Sub

    Public Sub resetAllNumberingStyles()

        setNumberingStyle("Default", 1)
        setNumberingStyle("Default", 2)
        setNumberingStyle("Default", 3)
        setNumberingStyle("Default", 4)

    End Sub

    Public Sub resetAllNumberingStartsAndStyles()

        resetAllNumberingStarts()
        resetAllNumberingStyles()

    End Sub

    ''' <summary>
    ''' Each level keeps its own counter, and writing one level never resets another; use
    ''' setNumberingStart to restart a level.
    ''' </summary>
    Public Sub insertNumberedItem(ByVal fileObjIn As Object, ByVal text As String, ByVal level As Integer)

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' Write a number recording the next available number which is then incremented
        Dim numberingString As String = ""
        numberingString = numberingString & "{{"
        Select Case level
            Case 1
                numberingString = numberingString & generateNumberedItem(m_numbering1Value, m_numbering1Style)
                ' The counter advances after writing, so the value from setNumberingStart is the
                ' first one printed.
                m_numbering1Value = m_numbering1Value + 1
            Case 2
                numberingString = numberingString & generateNumberedItem(m_numbering2Value, m_numbering2Style)
                m_numbering2Value = m_numbering2Value + 1
            Case 3
                numberingString = numberingString & generateNumberedItem(m_numbering3Value, m_numbering3Style)
                m_numbering3Value = m_numbering3Value + 1
            Case 4
                numberingString = numberingString & generateNumberedItem(m_numbering4Value, m_numbering4Style)
                m_numbering4Value = m_numbering4Value + 1
        End Select
        numberingString = numberingString & "\tab}" & formatBulletNumberingIndents(level)
        numberingString = numberingString & " " & RTrim(text)
        numberingString = numberingString & "\par}"
        fileObj.WriteLine(numberingString)

    End Sub

    ''' <summary>
    ''' A digit or letter in type picks the form, tested case-sensitively in the order 1, i, a, I,
    ''' A, and "." or ")" is appended when present. Example: 4 with "i)" gives "iv)" and 28 with
    ''' "A." gives "AB.".
    ''' </summary>
    Private Function generateNumberedItem(ByVal number As Integer, ByVal type As String) As String

        generateNumberedItem = ""

        ' Generate the RTF string item given the number and type
        If InStr(1, type, "1", CompareMethod.Binary) > 0 Then
            generateNumberedItem = number.ToString()
        ElseIf InStr(1, type, "i", CompareMethod.Binary) > 0 Then
            generateNumberedItem = LCase(toRomanNumerals(number))
        ElseIf InStr(1, type, "a", CompareMethod.Binary) > 0 Then
            generateNumberedItem = LCase(toAlphabetic(number))
        ElseIf InStr(1, type, "I", CompareMethod.Binary) > 0 Then
            generateNumberedItem = toRomanNumerals(number)
        ElseIf InStr(1, type, "A", CompareMethod.Binary) > 0 Then
            generateNumberedItem = toAlphabetic(number)
        End If
        If InStr(1, type, ".", CompareMethod.Text) > 0 Then
            generateNumberedItem = generateNumberedItem & "."
        ElseIf InStr(1, type, ")", CompareMethod.Text) > 0 Then
            generateNumberedItem = generateNumberedItem & ")"
        End If

    End Function

#End Region

#Region " Insert Tables and Images "

    Public Sub insertTable(ByVal fileObjIn As Object, ByVal tableData(,) As Object, ByVal columnWidths(,) As Object, ByVal cellContentsFormat(,) As Object, ByVal cellBorderStyle(,) As Object, ByVal cellShadingPattern(,) As Object, _
            Optional ByVal percentTextWidth As Double = 100, Optional ByVal pageJustify As String = "LEFT", Optional ByVal tableRowHeader As Integer = 0)

        ' Assume proper dimensions all arrays; columnWidths one column less
        Dim proper As Boolean = True

        ' Get the filestream reference object
        Dim fileObj As System.IO.TextWriter
        fileObj = getTextWriter(fileObjIn)

        ' The arrays are row-aligned. tableData, cellContentsFormat, cellBorderStyle and
        ' cellShadingPattern share both bounds. columnWidths has one extra column because its
        ' column 0 holds the cell count for the row and columns 1..n hold relative widths.
        ' Example: a 2 by 3 table uses tableData(1, 2) and columnWidths(1, 3), with
        ' columnWidths(r, 0) = 3.
        If UBound(tableData, 1) <> UBound(columnWidths, 1) Or UBound(tableData, 1) <> UBound(cellContentsFormat, 1) Or _
                UBound(tableData, 1) <> UBound(cellBorderStyle, 1) Or UBound(tableData, 1) <> UBound(cellShadingPattern, 1) Then
            proper = False
        End If
        If proper Then
            If UBound(tableData, 2) <> UBound(columnWidths, 2) - 1 Or UBound(tableData, 2) <> UBound(cellContentsFormat, 2) Or _
                    UBound(tableData, 2) <> UBound(cellBorderStyle, 2) Or UBound(tableData, 2) <> UBound(cellShadingPattern, 2) Then
                proper = False
            End If
        End If

        ' Check dimensions are consistent
        If proper Then
            With fileObj

                Dim widthString As String
                Dim i As Integer, j As Integer, k As Integer

                ' Calculate maximum current width
                Dim maxCurrentWidth As Integer, maxPercentWidth As Integer, columnStartX As Integer
                maxCurrentWidth = CInt(currentTextWidthInInches * m_inchToTwip)
                ' This is the table width in twips; nothing clamps percentTextWidth, so values
                ' above 100 make the table wider than the text area.
                maxPercentWidth = CInt(percentTextWidth * maxCurrentWidth / 100)
                ' The whole table sits in one group so its row settings end with it.
                .WriteLine("{")

                Dim totColumnWidths As Integer, totCellWidths As Integer

                ' Set the column widths explicitly using a csv array string
                For i = 0 To UBound(tableData, 1)
                    ' Row identifier
                    widthString = "\trowd\irow" & i.ToString()
                    ' Row banding style
                    If i + 1 <= tableRowHeader Then
                        ' Rows within the first tableRowHeader rows get \trhdr, marking them as
                        ' header rows that repeat on each page, and all share band -1; body rows
                        ' use their own index as band.
                        widthString = widthString & "\irowband-1\trhdr"
                    Else
                        widthString = widthString & "\irowband" & i.ToString()
                    End If

                    ' Store the last defininting row - will mess up if a body row follows but will then treat as header
                    If i = UBound(tableData, 1) Then widthString = widthString & "\lastrow"

                    ' Establish the total number of column widths
                    totColumnWidths = 0
                    ' Each row reads its own cell count from columnWidths(i, 0), so a row may use
                    ' fewer cells than the array width; a count larger than the array width runs
                    ' past the bounds and throws.
                    For j = 1 To CInt(columnWidths(i, 0))
                        totColumnWidths = totColumnWidths + columnWidths(i, j)
                    Next j

                    ' Calculate total cell widths, nudge them right and put them in
                    totCellWidths = 0
                    ' Every row starts from the stored left indent, so setIndent moves tables, but
                    ' a \pard written into the document does not.
                    columnStartX = CInt(m_currentLeftIndentInInches * m_inchToTwip)
                    ' Only right and centre move the table; LEFT or an unrecognised value keeps it
                    ' at the left indent. Example: 8640 twips of text and a 4320-twip table shift
                    ' right by 4320, or by 2160 when centred.
                    If InStr(1, justifyRTF(pageJustify), "\qr", CompareMethod.Text) = 1 Then
                        ' If right hand justify, nudge text table right by page - table width
                        columnStartX = columnStartX + (maxCurrentWidth - maxPercentWidth)
                    ElseIf InStr(1, justifyRTF(pageJustify), "\qc", CompareMethod.Text) = 1 Then
                        ' If centre justify, nudge text table right by half of page - table width
                        columnStartX = columnStartX + (maxCurrentWidth - maxPercentWidth) \ 2
                    End If
                    widthString = widthString & "\trleft" & columnStartX.ToString()

                    ' Start to insert the cell width information into the header line
                    .WriteLine(widthString)
                    For j = 1 To CInt(columnWidths(i, 0))
                        ' Add border and shading patterns for the forthcoming cell
                        widthString = cellBorderStyleControlWords(CStr(cellBorderStyle(i, j - 1)))
                        widthString = widthString & cellShadingPatternControlWords(CStr(cellShadingPattern(i, j - 1)))

                        ' Add cell
                        totCellWidths = totCellWidths + columnWidths(i, j)
                        ' Cell right edges are cumulative fractions of the table width, rounded
                        ' down by integer division. Example: 6 in of text gives maxCurrentWidth
                        ' 8640 twips, percentTextWidth 50 gives 4320, and widths 1, 1, 2 (total 4)
                        ' put the edges at start + 1080, 2160 and 4320. maxPercentWidth *
                        ' totCellWidths is Integer arithmetic, so very large relative widths
                        ' overflow and throw, and a zero total throws DivideByZeroException.
                        widthString = widthString & "\cellx" & (columnStartX + maxPercentWidth * totCellWidths \ totColumnWidths)
                        .WriteLine(widthString)
                    Next j

                    ' Define the table data content and format for the next row leading to \cell entry at the end of the row
                    For j = 1 To CInt(columnWidths(i, 0))
                        widthString = ""
                        ' Add table justification here for targetted justification over that set for non-table bodytext
                        ' Only look for left, centre, right and just justification options
                        Dim cellProperties() As String = Split(cellContentsFormat(i, j - 1), m_formatDelimiter, -1, CompareMethod.Text)

                        ' Only justification words from the cell's format list are written here,
                        ' ahead of the cell group; cellContentsFormattingControlWords drops \q
                        ' words from its own output so they are not written twice.
                        For k = 0 To UBound(cellProperties)
                            If Len(Trim(justifyRTF(cellProperties(k)))) > 0 Then
                                If InStr(1, Trim(justifyRTF(cellProperties(k))), "\q", CompareMethod.Text) = 1 Then
                                    widthString = widthString & justifyRTF(cellProperties(k))
                                End If
                            End If
                        Next k
                        ' Now cancel out any left indent
                        widthString = widthString & "\lin0\rin0"

                        ' \lin0\rin0 keeps list and setIndent indents out of the cell text.
                        widthString = widthString & "{\pard "
                        ' Insert the cell formatting
                        If Len(RTrim(cellContentsFormattingControlWords(CStr(cellContentsFormat(i, j - 1))))) > 0 Then
                            widthString = widthString & RTrim(cellContentsFormattingControlWords(CStr(cellContentsFormat(i, j - 1)))) & " "
                        End If
                        ' Now output the text
                        widthString = widthString & tableData(i, j - 1).ToString() & "}\cell"
                        ' ToString is called on each cell, so every cell must be non-Nothing; the
                        ' text is written as given.
                        .WriteLine(widthString)
                    Next j

                    ' End for the end of the table row
                    .WriteLine("\row")
                Next i

                ' Close entire table with full group closure
                .WriteLine("}")

                ' Add a new line here
                newLine(fileObj)

            End With
        Else
            ' Write some text for failing to generate table correctly
            newLine(fileObj)
            ' Mismatched arrays put this bold, centred notice into the document instead of raising
            ' an error, so callers only find out from the output.
            writeLine(fileObj, "Unable to insert table as dimensions of defining arrays are not consistent", True, False, False, False, "CENTRE", True, True)
            newLine(fileObj)
        End If

    End Sub

    Private Function rowBorderControlWords(ByVal rowBorderStyle As String) As String

        ' Convert 'LRSL, etc' input to ctrl header string
        rowBorderControlWords = ""
        If InStr(1, UCase(rowBorderStyle), "T", CompareMethod.Text) > 0 Then rowBorderControlWords = rowBorderControlWords & "\trbrdrt\brdrs\brdrw10 "
        If InStr(1, UCase(rowBorderStyle), "B", CompareMethod.Text) > 0 Then rowBorderControlWords = rowBorderControlWords & "\trbrdrb\brdrs\brdrw10 "
        If InStr(1, UCase(rowBorderStyle), "L", CompareMethod.Text) > 0 Then rowBorderControlWords = rowBorderControlWords & "\trbrdrl\brdrs\brdrw10 "
        If InStr(1, UCase(rowBorderStyle), "R", CompareMethod.Text) > 0 Then rowBorderControlWords = rowBorderControlWords & "\trbrdrr\brdrs\brdrw10 "
        If InStr(1, UCase(rowBorderStyle), "H", CompareMethod.Text) > 0 Then rowBorderControlWords = rowBorderControlWords & "\trbrdrh\brdrs\brdrw10 "
        If InStr(1, UCase(rowBorderStyle), "V", CompareMethod.Text) > 0 Then rowBorderControlWords = rowBorderControlWords & "\trbrdrv\brdrs\brdrw10 "

    End Function

    Private Function rowShadingPatternControlWords(ByVal rowShadingPattern As String) As String

        ' Convert 'SHADING nn + XX, etc' input to ctrl header string
        rowShadingPatternControlWords = ""
        Dim shadingLevel As String = "", unitShadingPattern As String, result As Integer
        Dim i As Integer
        unitShadingPattern = "" : shadingLevel = ""
        For i = 1 To Len(Trim(rowShadingPattern))
            unitShadingPattern = UCase(Mid(rowShadingPattern, i, 1))
            If StrComp(unitShadingPattern, "+", CompareMethod.Text) = 0 Or StrComp(unitShadingPattern, "X", CompareMethod.Text) = 0 Or _
                    StrComp(unitShadingPattern, "|", CompareMethod.Text) = 0 Or StrComp(unitShadingPattern, "-", CompareMethod.Text) = 0 Or _
                    StrComp(unitShadingPattern, "/", CompareMethod.Text) = 0 Or StrComp(unitShadingPattern, "\", CompareMethod.Text) = 0 Then
                shadingLevel = shadingLevel & " "
            Else
                shadingLevel = shadingLevel & unitShadingPattern
            End If
        Next i
        If IsNumeric(Trim(shadingLevel)) Then
            result = CInt(Trim(shadingLevel))
            If result > 0 And result <= 100 Then
                rowShadingPatternControlWords = rowShadingPatternControlWords & "\trshdng" & result
            End If
        End If
        If InStr(1, rowShadingPattern, "+", CompareMethod.Text) > 0 Then
            rowShadingPatternControlWords = rowShadingPatternControlWords & "\trbgcross"
        ElseIf InStr(1, UCase(rowShadingPattern), "X", CompareMethod.Text) > 0 Then
            rowShadingPatternControlWords = rowShadingPatternControlWords & "\trbgdcross"
        ElseIf InStr(1, UCase(rowShadingPattern), "|", CompareMethod.Text) > 0 Then
            rowShadingPatternControlWords = rowShadingPatternControlWords & "\trbgvert"
        ElseIf InStr(1, UCase(rowShadingPattern), "-", CompareMethod.Text) > 0 Then
            rowShadingPatternControlWords = rowShadingPatternControlWords & "\trbghoriz"
        ElseIf InStr(1, UCase(rowShadingPattern), "/", CompareMethod.Text) > 0 Then
            rowShadingPatternControlWords = rowShadingPatternControlWords & "\trbgbdiag"
        ElseIf InStr(1, UCase(rowShadingPattern), "\", CompareMethod.Text) > 0 Then
            rowShadingPatternControlWords = rowShadingPatternControlWords & "\trbgfdiag"
        End If

    End Function

    ''' <summary>
    ''' Returns an empty string when the format is blank or yields no words, so the caller adds
    ''' nothing; otherwise the words follow \pard\intbl.
    ''' </summary>
    Private Function cellContentsFormattingControlWords(ByVal cellContentsFormatting As String) As String

        ' Insert the cell formatting
        Dim j As Integer, cellFormattingUnit As String = "", cellFormattingString As String
        cellFormattingString = ""
        cellContentsFormattingControlWords = ""
        If Len(Trim(cellContentsFormatting)) > 0 Then

            Dim cellFormattingUnits() As String = Split(cellContentsFormatting, m_formatDelimiter, -1, CompareMethod.Text)
            For j = 0 To UBound(cellFormattingUnits)
                ' Don't include justification here as handled in header beforehand and not special cell justify oriented
                cellFormattingUnit = extractFormattingFromString(cellFormattingUnits(j), False, False, False, False)
                ' Fonts, sizes and colours are kept here, and any unit carrying \q is dropped
                ' because justification is written before the cell group.
                If Len(Trim(cellFormattingUnit)) > 0 And InStr(1, cellFormattingUnit, "\q", CompareMethod.Text) = 0 Then
                    cellFormattingString = cellFormattingString & cellFormattingUnit
                End If
            Next j

            ' Add a table cell formatting group
            If Len(Trim(cellFormattingString)) > 0 Then cellContentsFormattingControlWords = "\pard\intbl" & cellFormattingString

        End If

    End Function

    Private Function cellBorderStyleControlWords(ByVal cellBorderStyle As String) As String

        ' Convert 'LRST input to cell ctrl header string
        cellBorderStyleControlWords = ""
        ' Letters match anywhere in the string, ignoring case, so a word such as "Bottom" also
        ' sets the top border because it contains a T. "TB" gives top and bottom; "/" and "\" add
        ' the two diagonals.
        If InStr(1, UCase(cellBorderStyle), "T", CompareMethod.Text) > 0 Then cellBorderStyleControlWords = cellBorderStyleControlWords & "\clbrdrt\brdrs\brdrw10 "
        If InStr(1, UCase(cellBorderStyle), "B", CompareMethod.Text) > 0 Then cellBorderStyleControlWords = cellBorderStyleControlWords & "\clbrdrb\brdrs\brdrw10 "
        If InStr(1, UCase(cellBorderStyle), "L", CompareMethod.Text) > 0 Then cellBorderStyleControlWords = cellBorderStyleControlWords & "\clbrdrl\brdrs\brdrw10 "
        If InStr(1, UCase(cellBorderStyle), "R", CompareMethod.Text) > 0 Then cellBorderStyleControlWords = cellBorderStyleControlWords & "\clbrdrr\brdrs\brdrw10 "
        If InStr(1, cellBorderStyle, "/", CompareMethod.Text) > 0 Then cellBorderStyleControlWords = cellBorderStyleControlWords & "\cldgll\brdrs\brdrw10 "
        If InStr(1, cellBorderStyle, "\", CompareMethod.Text) > 0 Then cellBorderStyleControlWords = cellBorderStyleControlWords & "\cldglu\brdrs\brdrw10 "

    End Function

    Private Function cellShadingPatternControlWords(ByVal cellShadingPattern As String) As String

        ' Convert 'SHADING nn + XX, etc' input to cell ctrl header string
        Dim shadingLevel As String = "", redLevel As Integer, greenLevel As Integer, blueLevel As Integer
        Dim result As Integer = 0, i As Integer, unitShadingPattern As String, coloured As Boolean = False
        shadingLevel = ""
        ' The pattern characters + X | - / \ are removed (X in either case), and whatever remains
        ' must be a whole number for shading to apply; other leftover letters mean no shading
        ' level.
        For i = 1 To Len(Trim(cellShadingPattern))
            unitShadingPattern = UCase(Mid(cellShadingPattern, i, 1))
            If StrComp(unitShadingPattern, "+", CompareMethod.Text) = 0 Or StrComp(unitShadingPattern, "X", CompareMethod.Text) = 0 Or _
                    StrComp(unitShadingPattern, "|", CompareMethod.Text) = 0 Or StrComp(unitShadingPattern, "-", CompareMethod.Text) = 0 Or _
                    StrComp(unitShadingPattern, "/", CompareMethod.Text) = 0 Or StrComp(unitShadingPattern, "\", CompareMethod.Text) = 0 Then
                shadingLevel = shadingLevel & ""
            Else
                shadingLevel = shadingLevel & unitShadingPattern
            End If
        Next i
        cellShadingPatternControlWords = ""
        If Len(Trim(shadingLevel)) > 0 Then
            If IsNumeric(Trim(shadingLevel)) Then
                result = CInt(Trim(shadingLevel))
                If result > 0 And result <= 10000 Then
                    ' Change everything to black here in only one component
                    coloured = True
                    ' Levels are hundredths of a percent, from 1 to 10000, turned into an equal
                    ' grey. Example: "2500" gives 255 - CInt(63.75) = 191, which
                    ' getColourTableIDByRGB maps to grey row 191.
                    redLevel = 255 - CInt(255 * result / 10000)
                    greenLevel = redLevel : blueLevel = redLevel
                End If
            End If
        End If
        ' Only the first pattern found is used, checked in the order + X | - / \. With a pattern,
        ' the level sets the pattern colour; without one, it becomes plain shading.
        If InStr(1, cellShadingPattern, "+", CompareMethod.Text) > 0 Then
            If coloured Then cellShadingPatternControlWords = cellShadingPatternControlWords & "\clcfpat" & getColourTableIDByRGB(redLevel, greenLevel, blueLevel)
            cellShadingPatternControlWords = cellShadingPatternControlWords & "\clbgcross"
        ElseIf InStr(1, UCase(cellShadingPattern), "X", CompareMethod.Text) > 0 Then
            If coloured Then cellShadingPatternControlWords = cellShadingPatternControlWords & "\clcfpat" & getColourTableIDByRGB(redLevel, greenLevel, blueLevel)
            cellShadingPatternControlWords = cellShadingPatternControlWords & "\clbgdcross"
        ElseIf InStr(1, UCase(cellShadingPattern), "|", CompareMethod.Text) > 0 Then
            If coloured Then cellShadingPatternControlWords = cellShadingPatternControlWords & "\clcfpat" & getColourTableIDByRGB(redLevel, greenLevel, blueLevel)
            cellShadingPatternControlWords = cellShadingPatternControlWords & "\clbgvert"
        ElseIf InStr(1, UCase(cellShadingPattern), "-", CompareMethod.Text) > 0 Then
            If coloured Then cellShadingPatternControlWords = cellShadingPatternControlWords & "\clcfpat" & getColourTableIDByRGB(redLevel, greenLevel, blueLevel)
            cellShadingPatternControlWords = cellShadingPatternControlWords & "\clbghoriz"
        ElseIf InStr(1, UCase(cellShadingPattern), "/", CompareMethod.Text) > 0 Then
            If coloured Then cellShadingPatternControlWords = cellShadingPatternControlWords & "\clcfpat" & getColourTableIDByRGB(redLevel, greenLevel, blueLevel)
            cellShadingPatternControlWords = cellShadingPatternControlWords & "\clbgbdiag"
        ElseIf InStr(1, UCase(cellShadingPattern), "\", CompareMethod.Text) > 0 Then
            If coloured Then cellShadingPatternControlWords = cellShadingPatternControlWords & "\clcfpat" & getColourTableIDByRGB(redLevel, greenLevel, blueLevel)
            cellShadingPatternControlWords = cellShadingPatternControlWords & "\clbgfdiag"
        ElseIf coloured Then
            ' Example: "2500" alone writes \clshdng2500, while "+2500" writes
            ' \clcfpat191\clbgcross.
            cellShadingPatternControlWords = cellShadingPatternControlWords & "\clshdng" & result
        End If

    End Function

#End Region

#Region " Utilities "

    ' Convert integers to roman numerals, returned as strings
    Private Function toRomanNumerals(ByVal number As Integer) As String

        ' Zero gives "N" and negatives a single space. The pairs are used from 1000 downward,
        ' skipping index 0, so 1994 gives MCMXCIV and 4000 gives MMMM.
        toRomanNumerals = ""
        If number < 0 Then
            toRomanNumerals = " "
        ElseIf number = 0 Then
            toRomanNumerals = "N"
        Else
            ' Use subtraction rule in construction
            For i As Integer = UBound(romanNumeralStr) To 1 Step -1
                Dim numberOfIntegers As Integer, numberCount As Integer
                numberOfIntegers = number \ romanNumeralNum(i)
                number = number - numberOfIntegers * romanNumeralNum(i)
                For numberCount = 1 To numberOfIntegers
                    toRomanNumerals = toRomanNumerals & romanNumeralStr(i)
                Next numberCount
            Next i
        End If

    End Function

    ' Convert integers to alphabetic text
    Private Function toAlphabetic(ByVal number As Integer) As String

        ' Bijective base 26: 1 to 26 are A to Z, 27 is AA, 702 is ZZ and 703 is AAA. Zero and
        ' negatives give a single space.
        Dim finished As Boolean = False, i As Integer
        Dim rootName As Integer, remainderName As Integer
        toAlphabetic = ""
        If number <= 0 Then
            toAlphabetic = " "
        Else
            ' Find index of upper limit (excluding)
            Dim startNumber As Integer = 0, lastNumberLimit As Integer = 0
            While finished = False
                startNumber = startNumber + 1
                ' Finds the letter count: lastNumberLimit grows through 26, 702, 18278, and the
                ' first limit that reaches number fixes startNumber.
                If number <= lastNumberLimit + 26 ^ startNumber Then
                    finished = True
                End If
                lastNumberLimit = lastNumberLimit + 26 ^ startNumber
            End While
            If startNumber = 1 Then
                ' Simply return single letter as 'A' starts from one, not zero
                toAlphabetic = Chr(number + 64).ToString()
            Else
                ' Build up to character string one charater at a time by changing to base 26
                ' Find largest root integer of n terms
                rootName = 0
                ' rootName is the first number with startNumber letters (27 for two letters), so
                ' remainderName is an ordinary base-26 value with A as the zero digit.
                For i = 0 To startNumber - 1
                    rootName = rootName + 26 ^ i
                Next i
                ' Find remainder to build up single characters
                remainderName = number - rootName
                ' Now briefly do estimated scaled character roots and then remainder from there
                For i = startNumber - 1 To 1 Step -1
                    ' Estimate floor multiplier based on leading base 26 root
                    Dim integerToCharacter As Integer = CInt(remainderName \ (26 ^ i))
                    toAlphabetic = toAlphabetic & Chr(integerToCharacter + 65).ToString()
                    ' Now adjust the remainder to be used in next step
                    remainderName = remainderName - integerToCharacter * 26 ^ i
                Next i
                toAlphabetic = toAlphabetic & Chr(remainderName + 65).ToString()
            End If
        End If

    End Function

#End Region

#Region " Add Figures on a Page "

    ' Extract image data and insert RTF text content for current writer line point
    Public Function appendImage(ByVal fileObjIn As Object, ByVal fileIMG As String, ByVal imageWidthInInches As Double) As Boolean

        ' Returns True on failure and False on success. Failure is reported in a message box that
        ' waits for the user instead of throwing, and any exception, including a wrong fileObjIn,
        ' takes this path.
        Try

            ' Get the filestream reference object
            Dim fileObj As System.IO.TextWriter
            fileObj = getTextWriter(fileObjIn)

            ' Attempt to open image file and write rtf hexadecimal string to output
            Using bmpImageFile As New Drawing.Bitmap(fileIMG)
                fileObj.Write(Helpers.GetRtfImageInches(bmpImageFile, CSng(imageWidthInInches)))
            End Using
            fileObj.Flush()

        Catch ex As Exception

            ' Only error handler due to failure of GetRtfImageInches to handle all file formats and throw errors on read failure
            MsgBox(String.Format(My.Resources.RTFFailedOpeningImage, fileIMG, ex.ToString()))
            Return True

        End Try

        Return False

    End Function

    ' Extract image data and insert RTF text content for current writer line point
    Public Function appendImage(ByVal fileObjIn As Object, ByVal fileIMG As String) As Boolean

        ' Same return and error rules as the overload with a width.
        Try

            ' Get the filestream reference object
            Dim fileObj As System.IO.TextWriter
            fileObj = getTextWriter(fileObjIn)

            ' Attempt to open file and insert image RTF text
            Using bmpImageFile As New Drawing.Bitmap(fileIMG)
                fileObj.Write(Helpers.GetRtfImage(bmpImageFile))
            End Using
            fileObj.Flush()

        Catch ex As Exception

            ' Only error handler due to failure of GetRtfImage to handle all file formats and throw errors on read failure
            MsgBox(String.Format(My.Resources.RTFFailedOpeningImage, fileIMG, ex.ToString()))
            Return True

        End Try

        Return False

    End Function

    ' Extract image data and insert RTF text content following external rtf file content
    Public Function appendImage(ByVal fileRTF As String, ByVal fileIMG As String, ByVal imageWidthInInches As Double) As Boolean

        ' Opens fileRTF for appending, so the image text follows whatever the file already ends
        ' with. If another writer holds the file open, opening fails into the message box.
        Try

            ' Get the filestream reference object
            Using fileObj As New System.IO.StreamWriter(fileRTF, True)

                ' Attempt to open image file and write rtf hexadecimal string to output
                Using bmpImageFile As New Drawing.Bitmap(fileIMG)
                    fileObj.Write(Helpers.GetRtfImageInches(bmpImageFile, CSng(imageWidthInInches)))
                End Using
                fileObj.Flush()

            End Using

        Catch ex As Exception

            ' Only error handler due to failure of GetRtfImageInches to handle all file formats and throw errors on read failure
            MsgBox(String.Format(My.Resources.RTFFailedAppendingImage, fileIMG, fileRTF, ex.ToString()))
            Return True

        End Try

        Return False

    End Function

    ' Extract image data and insert RTF text content following external rtf file content
    Public Function appendImage(ByVal fileRTF As String, ByVal fileIMG As String) As Boolean

        ' Same rules as the file-name overload with a width.
        Try

            ' Get the filestream reference object
            Using fileObj As New System.IO.StreamWriter(fileRTF, True)

                ' Attempt to open file and insert image RTF text
                Using bmpImageFile As New Drawing.Bitmap(fileIMG)
                    fileObj.Write(Helpers.GetRtfImage(bmpImageFile))
                End Using
                fileObj.Flush()

            End Using

        Catch ex As Exception

            ' Only error handler due to failure of GetRtfImage to handle all file formats and throw errors on read failure
            MsgBox(String.Format(My.Resources.RTFFailedAppendingImage, fileIMG, fileRTF, ex.ToString()))
            Return True

        End Try

        Return False

    End Function

#End Region

End Class
