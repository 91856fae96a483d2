''' <summary>
''' Holder for report font, layout and reference values. Setters store whatever they are given, with
''' no range or null checks.
''' </summary>
Public Class CReportSettings
    ''' <summary>
    ''' The class declares no constructor, so the default parameterless one is used and a new
    ''' instance holds only the field defaults. Setters can be called in any order, because none of
    ''' them reads or changes another field. Body has only a name and a size; it has no style,
    ''' underline or justify fields.
    ''' </summary>
    Private _Body_FontName As String
    ''' <summary>
    ''' Sizes left unset stay 0, and zero or negative values are accepted as they are.
    ''' </summary>
    Private _Body_FontSize As Integer

    ''' <summary>
    ''' Title1, Title2 and Title3 each use the same six fields: name, size, style text, style id,
    ''' underline flag and justify text. A change to the shape of one block should be copied to the
    ''' other two so the three headings stay interchangeable.
    ''' </summary>
    Private _Title1_FontName As String
    Private _Title1_FontSize As Integer
    ''' <summary>
    ''' The style text and IdFontStyle are separate fields. Setting one never updates the other, so
    ''' callers must keep them in step. The same applies to every block below.
    ''' </summary>
    Private _Title1_FontStyle As String
    ''' <summary>
    ''' An Integer id that is never set reads back as 0, while the matching style text reads back as
    ''' Nothing. A caller that checks only one of the two cannot tell whether the other was ever
    ''' assigned.
    ''' </summary>
    Private _Title1_IdFontStyle As Integer
    Private _Title1_IsUnderline As Boolean
    ''' <summary>
    ''' Only the Justify fields have an initial value. Font names start as Nothing and underline
    ''' flags start as False.
    ''' </summary>
    Private _Title1_Justify As String = "Left" 'default to Left
    Private _Title2_FontName As String
    Private _Title2_FontSize As Integer
    Private _Title2_FontStyle As String
    Private _Title2_IdFontStyle As Integer
    Private _Title2_IsUnderline As Boolean
    Private _Title2_Justify As String = "Left" 'default to Left

    Private _Title3_FontName As String
    Private _Title3_FontSize As Integer
    Private _Title3_FontStyle As String
    Private _Title3_IdFontStyle As Integer
    Private _Title3_IsUnderline As Boolean
    Private _Title3_Justify As String = "Left" 'default to Left


    ''' <summary>
    ''' The Leg block has five fields and no Justify field. It therefore has no "Left" default like
    ''' the title blocks. Its names mix two forms: LegFontName and LegFontSize have no underscore,
    ''' while Leg_FontStyle and the later fields do.
    ''' </summary>
    Private _LegFontName As String
    Private _LegFontSize As Integer
    Private _Leg_FontStyle As String
    Private _Leg_IdFontStyle As Integer
    Private _Leg_IsUnderline As Boolean

    ''' <summary>
    ''' The Res block has the same five-field shape as Leg and the same mixed naming. ResFontName
    ''' and ResFontSize have no underscore, and the Res_ members do.
    ''' </summary>
    Private _ResFontName As String
    Private _ResFontSize As Integer
    Private _Res_FontStyle As String
    Private _Res_IdFontStyle As Integer
    Private _Res_IsUnderline As Boolean

    ''' <summary>
    ''' This stays 0 unless it is set.
    ''' </summary>
    Private _idReportLanguage As Integer

    ''' <summary>
    ''' These Double values start at 0.0 and are stored as given.
    ''' </summary>
    Private _UrRif_ULS As Double
    ''' <summary>
    ''' Each of these Double fields backs a property of the same name. None is computed from
    ''' another, and the class never compares or combines them.
    ''' </summary>
    Private _UrRif_SLSstress As Double
    Private _UrRif_ULSStuds As Double
    Private _UrRif_SLSStuds As Double
    Private _UrRif_FatigueStuds As Double
    ''' <summary>
    ''' These spellings are part of the public property names. Renaming them breaks every caller and
    ''' anything that binds by name.
    ''' </summary>
    Private _UrRif_FatigeStructure As Double
    Private _UrRif_FaitgueBars As Double
    Private _UrRif_WebBreathing As Double

    ''' <summary>
    ''' Every property below works the same way. Get returns the backing field, and Set overwrites
    ''' it with no side effects and no notification. A value written and then read back returns
    ''' exactly what was written, Nothing included.
    ''' </summary>
    Public Property Body_FontName() As String
        Get
            Return _Body_FontName
        End Get
        Set(ByVal value As String)
            _Body_FontName = value
        End Set
    End Property

    ''' <summary>
    ''' The size is an Integer, so a caller with a fractional point size must round it first. For
    ''' example, 10.5 assigned from a Double is rounded by Visual Basic to 10 under Option Strict
    ''' Off, and it is rejected at compile time under Option Strict On.
    ''' </summary>
    Public Property Body_FontSize() As Integer
        Get
            Return _Body_FontSize
        End Get
        Set(ByVal value As Integer)
            _Body_FontSize = value
        End Set
    End Property

    Public Property Title1_FontName() As String
        Get
            Return _Title1_FontName
        End Get
        Set(ByVal value As String)
            _Title1_FontName = value
        End Set
    End Property

    Public Property Title1_FontSize() As Integer
        Get
            Return _Title1_FontSize
        End Get
        Set(ByVal value As Integer)
            _Title1_FontSize = value
        End Set
    End Property

    Public Property Title1_FontStyle() As String
        Get
            Return _Title1_FontStyle
        End Get
        Set(ByVal value As String)
            _Title1_FontStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this to 2 leaves Title1_FontStyle holding its earlier text, or Nothing. Any code
    ''' that reads both fields must be given both.
    ''' </summary>
    Public Property Title1_IdFontStyle() As Integer
        Get
            Return _Title1_IdFontStyle
        End Get
        Set(ByVal value As Integer)
            _Title1_IdFontStyle = value
        End Set
    End Property

    Public Property Title1_IsUnderline() As Boolean
        Get
            Return _Title1_IsUnderline
        End Get
        Set(ByVal value As Boolean)
            _Title1_IsUnderline = value
        End Set
    End Property

    ''' <summary>
    ''' A new instance returns "Left" here even if no setter has run. After the setter runs, the
    ''' default cannot come back unless "Left" is assigned again explicitly.
    ''' </summary>
    Public Property Title1_Justify() As String
        Get
            Return _Title1_Justify
        End Get
        Set(ByVal value As String)
            ' Any string, Nothing included, replaces the "Left" default. There is no check against
            ' allowed values.
            _Title1_Justify = value
        End Set
    End Property

    Public Property Title2_FontName() As String
        Get
            Return _Title2_FontName
        End Get
        Set(ByVal value As String)
            _Title2_FontName = value
        End Set
    End Property

    Public Property Title2_FontSize() As Integer
        Get
            Return _Title2_FontSize
        End Get
        Set(ByVal value As Integer)
            _Title2_FontSize = value
        End Set
    End Property

    Public Property Title2_FontStyle() As String
        Get
            Return _Title2_FontStyle
        End Get
        Set(ByVal value As String)
            _Title2_FontStyle = value
        End Set
    End Property

    Public Property Title2_IdFontStyle() As Integer
        Get
            Return _Title2_IdFontStyle
        End Get
        Set(ByVal value As Integer)
            _Title2_IdFontStyle = value
        End Set
    End Property

    Public Property Title2_IsUnderline() As Boolean
        Get
            Return _Title2_IsUnderline
        End Get
        Set(ByVal value As Boolean)
            _Title2_IsUnderline = value
        End Set
    End Property

    ''' <summary>
    ''' Title2_Justify behaves like Title1_Justify. Any string, Nothing included, replaces the
    ''' "Left" default, and case is kept as written, so "left" and "Left" are stored as different
    ''' values.
    ''' </summary>
    Public Property Title2_Justify() As String
        Get
            Return _Title2_Justify
        End Get
        Set(ByVal value As String)
            _Title2_Justify = value
        End Set
    End Property


    Public Property Title3_FontName() As String
        Get
            Return _Title3_FontName
        End Get
        Set(ByVal value As String)
            _Title3_FontName = value
        End Set
    End Property

    Public Property Title3_FontSize() As Integer
        Get
            Return _Title3_FontSize
        End Get
        Set(ByVal value As Integer)
            _Title3_FontSize = value
        End Set
    End Property

    Public Property Title3_FontStyle() As String
        Get
            Return _Title3_FontStyle
        End Get
        Set(ByVal value As String)
            _Title3_FontStyle = value
        End Set
    End Property

    Public Property Title3_IdFontStyle() As Integer
        Get
            Return _Title3_IdFontStyle
        End Get
        Set(ByVal value As Integer)
            _Title3_IdFontStyle = value
        End Set
    End Property

    Public Property Title3_IsUnderline() As Boolean
        Get
            Return _Title3_IsUnderline
        End Get
        Set(ByVal value As Boolean)
            _Title3_IsUnderline = value
        End Set
    End Property

    ''' <summary>
    ''' Title3_Justify follows the same rule as the other two: the stored text is returned
    ''' unchanged, with no trimming or normalising.
    ''' </summary>
    Public Property Title3_Justify() As String
        Get
            Return _Title3_Justify
        End Get
        Set(ByVal value As String)
            _Title3_Justify = value
        End Set
    End Property

    ''' <summary>
    ''' The legend name and size properties drop the underscore that Leg_FontStyle, Leg_IdFontStyle
    ''' and Leg_IsUnderline keep. Name-based lookups must use each spelling exactly.
    ''' </summary>
    Public Property LegFontName() As String
        Get
            Return _LegFontName
        End Get
        Set(ByVal value As String)
            _LegFontName = value
        End Set
    End Property

    Public Property LegFontSize() As Integer
        Get
            Return _LegFontSize
        End Get
        Set(ByVal value As Integer)
            _LegFontSize = value
        End Set
    End Property

    Public Property Leg_FontStyle() As String
        Get
            Return _Leg_FontStyle
        End Get
        Set(ByVal value As String)
            _Leg_FontStyle = value
        End Set
    End Property

    Public Property Leg_IdFontStyle() As Integer
        Get
            Return _Leg_IdFontStyle
        End Get
        Set(ByVal value As Integer)
            _Leg_IdFontStyle = value
        End Set
    End Property

    Public Property Leg_IsUnderline() As Boolean
        Get
            Return _Leg_IsUnderline
        End Get
        Set(ByVal value As Boolean)
            _Leg_IsUnderline = value
        End Set
    End Property

    ''' <summary>
    ''' The same mix of spellings applies to the Res members. ResFontName and ResFontSize have no
    ''' underscore, unlike the three Res_ properties.
    ''' </summary>
    Public Property ResFontName() As String
        Get
            Return _ResFontName
        End Get
        Set(ByVal value As String)
            _ResFontName = value
        End Set
    End Property

    Public Property ResFontSize() As Integer
        Get
            Return _ResFontSize
        End Get
        Set(ByVal value As Integer)
            _ResFontSize = value
        End Set
    End Property

    Public Property Res_FontStyle() As String
        Get
            Return _Res_FontStyle
        End Get
        Set(ByVal value As String)
            _Res_FontStyle = value
        End Set
    End Property

    Public Property Res_IdFontStyle() As Integer
        Get
            Return _Res_IdFontStyle
        End Get
        Set(ByVal value As Integer)
            _Res_IdFontStyle = value
        End Set
    End Property

    Public Property Res_IsUnderline() As Boolean
        Get
            Return _Res_IsUnderline
        End Get
        Set(ByVal value As Boolean)
            _Res_IsUnderline = value
        End Set
    End Property

    ''' <summary>
    ''' The name starts with a lowercase letter. Visual Basic code resolves IdReportLanguage to this
    ''' same member because the language is case-insensitive. Type.GetProperty is case-sensitive by
    ''' default, however, and needs the exact casing "idReportLanguage".
    ''' </summary>
    Public Property idReportLanguage() As Integer
        Get
            Return _idReportLanguage
        End Get
        Set(ByVal value As Integer)
            _idReportLanguage = value
        End Set
    End Property

    ''' <summary>
    ''' Because the setter has no check, Double.NaN, infinities and negative values are stored like
    ''' any other value. Code that reads them back sees exactly those values.
    ''' </summary>
    Public Property UrRif_ULS() As Double
        Get
            Return _UrRif_ULS
        End Get
        Set(ByVal value As Double)
            _UrRif_ULS = value
        End Set
    End Property

    Public Property UrRif_SLSstress() As Double
        Get
            Return _UrRif_SLSstress
        End Get
        Set(ByVal value As Double)
            _UrRif_SLSstress = value
        End Set
    End Property

    Public Property UrRif_ULSStuds() As Double
        Get
            Return _UrRif_ULSStuds
        End Get
        Set(ByVal value As Double)
            _UrRif_ULSStuds = value
        End Set
    End Property

    Public Property UrRif_SLSStuds() As Double
        Get
            Return _UrRif_SLSStuds
        End Get
        Set(ByVal value As Double)
            _UrRif_SLSStuds = value
        End Set
    End Property

    Public Property UrRif_FatigueStuds() As Double
        Get
            Return _UrRif_FatigueStuds
        End Get
        Set(ByVal value As Double)
            _UrRif_FatigueStuds = value
        End Set
    End Property

    ''' <summary>
    ''' The property name repeats the field spelling, so a search for "Fatigue" does not find this
    ''' member or UrRif_FaitgueBars. Search for the exact names instead.
    ''' </summary>
    Public Property UrRif_FatigeStructure() As Double
        Get
            Return _UrRif_FatigeStructure
        End Get
        Set(ByVal value As Double)
            _UrRif_FatigeStructure = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other values here, this one defaults to 0.0 and is independent of the other fields.
    ''' Setting it never changes any of them.
    ''' </summary>
    Public Property UrRif_FaitgueBars() As Double
        Get
            Return _UrRif_FaitgueBars
        End Get
        Set(ByVal value As Double)
            _UrRif_FaitgueBars = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last of the Double properties. Like every member of the class, it is an instance
    ''' property, so two CReportSettings objects never share values.
    ''' </summary>
    Public Property UrRif_WebBreathing() As Double
        Get
            Return _UrRif_WebBreathing
        End Get
        Set(ByVal value As Double)
            _UrRif_WebBreathing = value
        End Set
    End Property
End Class
