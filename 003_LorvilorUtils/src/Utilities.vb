' Wraps a COM-visible helper around a modeller automation object, holding default tolerances,
' units and text-box colours, and converting value strings between the current culture's list and
' decimal conventions and a fixed "C"-locale comma-separated form. attachModeller and setModeller
' first call Initialise to reset the defaults, then store the modeller, then call initData to read
' version data and system colours from it. The conversion and formatting methods call m_modeller
' directly, so one of those two methods must run first. ConvertToUKEN and ConvertToLocale split a
' list and pass each item to EvaluateToUKEN or EvaluateToLocale. Dispose drops the held COM
' references.
Imports LorvilorM14_7
Imports System.Globalization

<Microsoft.VisualBasic.ComClass("49CA9018-2BA9-4389-903C-52F4AE972CD8", "951e4498-cfcb-4cd0-b9e1-8f1a6be331b9", "7d6a3919-9b9e-4cc1-a5ac-ebf73b79385f")> Partial Public Class Utilities
    Implements System.IDisposable

    ''' <summary>
    ''' These three GUIDs repeat the values in the ComClass attribute and must stay identical to
    ''' them.
    ''' </summary>
    Public Const ClassId As String = "49CA9018-2BA9-4389-903C-52F4AE972CD8"
    Public Const InterfaceId As String = "951e4498-cfcb-4cd0-b9e1-8f1a6be331b9"
    Public Const EventsId As String = "7d6a3919-9b9e-4cc1-a5ac-ebf73b79385f"
    Const LOCALE_USER_DEFAULT As Integer = 1024
    Const LOCALE_SLIST As Integer = 12
    Const LOCALE_SDECIMAL As Integer = 14
    Const LOCALE_INEGNUMBER As Integer = 4112

    ''' <summary>
    ''' Stays Nothing until attachModeller or setModeller assigns it, and is cleared again by
    ''' Dispose.
    ''' </summary>
    Private m_modeller As IFModeller = Nothing
    Private filesys
    Private m_Pi As Double
    Private m_ndp, m_lengthUnits, m_modelUnits As Integer
    Private m_FUZZB, m_RESLIN As Double
    Private m_textBoxGrey, m_textBoxWhite As Integer
    Private noSectionParameters As Long
    Private major, minor, buildid As Long
    Private ReleaseDate As String

    Private Declare Function WinHelp Lib "user32" Alias "WinHelpA" (ByVal hWnd As Long, ByVal lpHelpFile As String, ByVal wCommand As Long, ByVal dwData As Long) As Long
    Private Declare Function GetTempPathA Lib "kernel32" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Long

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Each private accessor below forwards to a part of the modeller, or returns Nothing when no
    ''' modeller is attached, so callers must allow for Nothing.
    ''' </summary>
    Private ReadOnly Property db() As LorvilorM14_7.IFDatabase
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.db, Nothing)
        End Get
    End Property

    Private ReadOnly Property view() As LorvilorM14_7.IFView
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.view, Nothing)
        End Get
    End Property

    Private ReadOnly Property assignment() As LorvilorM14_7.IFAssignment
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.assignment, Nothing)
        End Get
    End Property

    Private ReadOnly Property geometryData() As LorvilorM14_7.IFGeometryData
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.geometryData, Nothing)
        End Get
    End Property

    Private ReadOnly Property selection() As LorvilorM14_7.IFSelection
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.selection, Nothing)
        End Get
    End Property

    Private ReadOnly Property visible() As LorvilorM14_7.IFObjectSet
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.visible, Nothing)
        End Get
    End Property

    Private ReadOnly Property returnObjects() As LorvilorM14_7.IFObjectSet
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.returnObjects, Nothing)
        End Get
    End Property

    Private ReadOnly Property textWindow() As LorvilorM14_7.IFTextWindow
        Get
            Return If(Not m_modeller Is Nothing, m_modeller.textWin, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' True from a successful attachModeller or setModeller until Dispose clears the modeller.
    ''' </summary>
    Public ReadOnly Property isModellerConnected() As Boolean
        Get
            Return Not m_modeller Is Nothing
        End Get
    End Property

    Public ReadOnly Property Pi() As Double
        Get
            Return m_Pi
        End Get
    End Property

    Public ReadOnly Property ndp() As Integer
        Get
            Return m_ndp
        End Get
    End Property

    Public ReadOnly Property LengthUnits() As Integer
        Get
            Return m_lengthUnits
        End Get
    End Property

    Public ReadOnly Property ModelUnits() As Integer
        Get
            Return m_modelUnits
        End Get
    End Property

    Public ReadOnly Property FUZZB() As Double
        Get
            Return m_FUZZB
        End Get
    End Property

    Public ReadOnly Property RESLIN() As Double
        Get
            Return m_RESLIN
        End Get
    End Property

    Public ReadOnly Property TextBoxGrey() As Integer
        Get
            Return m_textBoxGrey
        End Get
    End Property

    Public ReadOnly Property TextBoxWhite() As Integer
        Get
            Return m_textBoxWhite
        End Get
    End Property

    ''' <summary>
    ''' Initialise runs before the modeller is fetched, so the defaults are reset even if GetObject
    ''' throws. In that case m_modeller keeps its previous value and initData is not reached.
    ''' </summary>
    Public Sub attachModeller(ByVal appProgID As String)
        Initialise()
        m_modeller = CType(GetObject(Nothing, appProgID), IFModeller)
        initData()
    End Sub

    ''' <summary>
    ''' Follows the same sequence as attachModeller. CType throws if the object does not implement
    ''' IFModeller, and this happens after the defaults were already reset.
    ''' </summary>
    Public Sub setModeller(ByVal Modeller As Object)
        Initialise()
        m_modeller = CType(Modeller, IFModeller)
        initData()
    End Sub

    ''' <summary>
    ''' Does nothing without a modeller. Otherwise it replaces the fixed colour defaults from
    ''' Initialise with the modeller's system colours, which is why it must run after Initialise.
    ''' </summary>
    Private Sub initData()
        If Not m_modeller Is Nothing Then
            major = m_modeller.getMajorVersionNumber
            minor = m_modeller.getMinorVersionNumber
            buildid = m_modeller.getBuildID
            ReleaseDate = m_modeller.getReleaseDate
            m_textBoxWhite = m_modeller.unsupported().getSysColour("COLOR_WINDOW")
            m_textBoxGrey = m_modeller.unsupported().getSysColour("COLOR_BTNFACE")
        End If
    End Sub

    Public Sub Initialise()
        ' Four times atan(1) gives pi, about 3.14159.
        m_Pi = Math.Atan(1) * 4
        m_FUZZB = 0.0000000001
        m_RESLIN = 0.000001
        m_ndp = 3
        m_lengthUnits = 4
        m_modelUnits = 15
        noSectionParameters = 13
        ' These are fallback colours used until initData reads the real ones from the modeller.
        m_textBoxWhite = 16777215
        m_textBoxGrey = 12632256

        ' Fresh late-bound COM objects are created on every call, replacing any earlier ones.
        ' Dispose releases them.
        filesys = CreateObject("Scripting.FileSystemObject")
        WshShell = CreateObject("WScript.Shell")

    End Sub

#Region "IDisposable Support"
    Private m_disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' References are released only on explicit disposal. The flag is set in either case, so any
    ''' later call does nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.m_disposedValue Then
            If disposing Then
                filesys = Nothing
                WshShell = Nothing
                m_modeller = Nothing
            End If
        End If
        Me.m_disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Uses the Visual Basic per-user program-settings store, which returns defaultVal when the key
    ''' is absent.
    ''' </summary>
    Public Function GetRegSetting(ByVal appName As String, ByVal section As String, ByVal key As String, ByVal defaultVal As String) As String
        GetRegSetting = GetSetting(appName, section, key, defaultVal)
    End Function

    Public Sub SaveRegSetting(ByVal appName As String, ByVal section As String, ByVal key As String, ByVal Setting As String)
        SaveSetting(appName, section, key, Setting)
    End Sub

    Public Sub DeleteRegSetting(ByVal appName As String, ByVal section As String, ByVal key As String)
        DeleteSetting(appName, section, key)
    End Sub

    ''' <summary>
    ''' Shell starts the program in a normal, focused window and returns its process ID. It throws
    ''' if the program cannot be started.
    ''' </summary>
    Public Function doscmd(ByVal command As String) As Integer
        doscmd = Shell(command, AppWinStyle.NormalFocus)
    End Function

    ''' <summary>
    ''' Falls back to a comma when no culture is available.
    ''' </summary>
    Public Function ListSeparator() As String
        Dim ci As CultureInfo = CultureInfo.CurrentCulture
        If Not ci Is Nothing Then
            Return ci.TextInfo.ListSeparator
        End If
        Return ","
    End Function

    Public Function DecimalSeparator() As String
        Dim ci As CultureInfo = CultureInfo.CurrentCulture
        If Not ci Is Nothing Then
            Return ci.NumberFormat.NumberDecimalSeparator
        End If
        Return "."
    End Function

    ''' <summary>
    ''' Returns the culture's NumberNegativePattern digit followed by modeller text chosen by that
    ''' digit. For example, pattern 1 gives "1" followed by localFormat(18508). Patterns above 4,
    ''' and -1 when no culture is available, share the last branch. The modeller must be attached.
    ''' </summary>
    Public Function NegNumFormat() As String
        Dim negPattern As Integer
        Dim ci As CultureInfo = CultureInfo.CurrentCulture
        negPattern = -1
        If Not ci Is Nothing Then
            negPattern = ci.NumberFormat.NumberNegativePattern
        End If
        Select Case negPattern
            Case 0
                Return negPattern.ToString() & m_modeller.localFormat(18507)
            Case 1
                Return negPattern.ToString() & m_modeller.localFormat(18508)
            Case 2
                Return negPattern.ToString() & m_modeller.localFormat(18509)
            Case 3
                Return negPattern.ToString() & m_modeller.localFormat(18510)
            Case 4
                Return negPattern.ToString() & m_modeller.localFormat(18511)
            Case Else
                Return negPattern.ToString() & m_modeller.localFormat(18512)
        End Select
    End Function

    ''' <summary>
    ''' Parses text in the "C" locale and has the modeller rewrite it in its own format, with units
    ''' when showAllUnits is set. If that fails, text contains a comma and ReadUKFile is set, each
    ''' comma-separated piece is converted on its own and rejoined with the culture's list
    ''' separator. For example, if "1.5,2.5" fails as a whole, "1.5" and "2.5" are converted
    ''' separately. Pieces that fail to parse are kept unchanged. Otherwise the text is returned as
    ''' given.
    ''' </summary>
    Public Function EvaluateToLocale(ByVal text As String, Optional ByVal ReadUKFile As Boolean = False, Optional ByVal showAllUnits As Boolean = True) As String
        Dim bFalse, bTrue As Boolean
        Dim value As Object = Nothing
        bTrue = True
        bFalse = False
        Dim result As String
        Dim i As Long
        Dim parts, cLocale As Object
        ' Kept as Object because they are passed to the modeller's late-bound conversion calls.
        ' "C" is passed as the locale argument.
        Dim testName As Object = "Test"
        cLocale = "C"
        If m_modeller.convertFromString(text, value, bFalse, testName, cLocale) = 0 Then
            If showAllUnits Then
                result = m_modeller.convertToString(value, bTrue)
            Else
                result = m_modeller.convertToString(value, bFalse)
            End If
        ElseIf InStr(1, text, ",", CompareMethod.Text) > 0 And ReadUKFile Then
            parts = Split(text, ",", -1, CompareMethod.Text)
            For i = 0 To UBound(parts)
                If m_modeller.convertFromString(parts(i), value, bFalse, testName, cLocale) = 0 Then
                    If showAllUnits Then
                        parts(i) = m_modeller.convertToString(value, bTrue)
                    Else
                        parts(i) = m_modeller.convertToString(value, bFalse)
                    End If
                End If
            Next
            result = Join(parts, ListSeparator())
        Else
            result = text
        End If
        Return result
    End Function

    ''' <summary>
    ''' This is the reverse of EvaluateToLocale: it parses with the modeller's default locale and
    ''' writes out in the "C" locale. Empty text is returned unchanged without calling the modeller.
    ''' </summary>
    Public Function EvaluateToUKEN(ByVal text As String) As String
        Dim bFalse, bTrue As Boolean
        Dim value As Object = Nothing
        bTrue = True
        bFalse = False
        Dim result As String
        Dim i As Long
        Dim parts, cLocale As Object
        Dim testName As Object = "Test"
        cLocale = "C"
        If text = "" Then
            result = text
        ElseIf m_modeller.convertFromString(text, value, bFalse, testName) = 0 Then
            result = m_modeller.convertToString(value, bTrue, cLocale)
        ElseIf InStr(1, text, ListSeparator(), CompareMethod.Text) > 0 Then
            parts = Split(text, ListSeparator(), -1, CompareMethod.Text)
            For i = 0 To UBound(parts)
                If m_modeller.convertFromString(parts(i), value, bFalse, testName) = 0 Then
                    parts(i) = m_modeller.convertToString(value, bTrue, cLocale)
                End If
            Next
            result = Join(parts, ",")
        ElseIf InStr(1, text, ";", CompareMethod.Text) > 0 Then
            parts = Split(text, ";", -1, CompareMethod.Text)
            For i = 0 To UBound(parts)
                If m_modeller.convertFromString(parts(i), value, bFalse, testName) = 0 Then
                    parts(i) = m_modeller.convertToString(value, bTrue, cLocale)
                End If
            Next
            result = Join(parts, ",")
        Else
            result = text
        End If
        Return result
    End Function

    ''' <summary>
    ''' Splits on the culture's list separator and converts each item on its own, joining the
    ''' results with commas. For example, with separator ";", "a;b" gives EvaluateToUKEN("a") &amp;
    ''' "," &amp; EvaluateToUKEN("b"). Empty input gives "".
    ''' </summary>
    Public Function ConvertToUKEN(ByVal txtStr As String) As String
        Dim i As Long
        Dim resStr As String
        Dim items(0) As String
        If Len(txtStr) > 0 Then
            items = Split(txtStr, ListSeparator(), -1, CompareMethod.Text)
            resStr = EvaluateToUKEN(items(0))
            If UBound(items) > 0 Then
                For i = 1 To UBound(items)
                    resStr = resStr & "," & EvaluateToUKEN(items(i))
                Next
            End If
        Else
            resStr = ""
        End If
        ConvertToUKEN = resStr
    End Function

    ''' <summary>
    ''' Mirrors ConvertToUKEN: it splits on commas and joins with the culture's list separator.
    ''' EvaluateToLocale runs with its defaults, so ReadUKFile is False and an item is never split
    ''' further.
    ''' </summary>
    Public Function ConvertToLocale(ByVal txtStr As String) As String
        Dim i As Long
        Dim resStr As String
        Dim items(0) As String
        If Len(txtStr) > 0 Then
            items = Split(txtStr, ",", -1, CompareMethod.Text)
            resStr = EvaluateToLocale(items(0))
            If UBound(items) > 0 Then
                For i = 1 To UBound(items)
                    resStr = resStr & ListSeparator() & EvaluateToLocale(items(i))
                Next
            End If
        Else
            resStr = ""
        End If
        ConvertToLocale = resStr
    End Function

    ''' <summary>
    ''' Scales the array passed in, in place, multiplying elements istart, istart+inc, and so on by
    ''' Factor. Skipped elements are joined unscaled. For example, {1,2,3} with Factor 2 and inc 2
    ''' becomes {2,2,6}, joined as "2,2,6" when the separator is a comma.
    ''' </summary>
    Public Function ArrayToString(ByVal unFactoredArray As Object, ByVal Factor As Double, Optional ByVal inc As Integer = 1, Optional ByVal istart As Integer = 0) As String
        Dim i As Long
        For i = istart To UBound(unFactoredArray) Step inc
            unFactoredArray(i) = unFactoredArray(i) * Factor
        Next
        ArrayToString = Join(unFactoredArray, ListSeparator())
    End Function

End Class
