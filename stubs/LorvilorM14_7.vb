' Stand-in for LorvilorM14_7, the COM type library of the outside FEA modeller that 003_LorvilorUtils drives.
' A plain in-memory host: it keeps what it is given (objects, attributes, loadsets, commands, text lines).
Imports System.Globalization

Namespace LorvilorM14_7

    Public Class IFModeller
        Private m_db As New IFDatabase
        Private m_view As New IFView
        Private m_assignment As New IFAssignment
        Public geometryData As New IFGeometryData
        Public selection As New IFSelection
        Public visible As New IFObjectSet
        Public returnObjects As New IFObjectSet
        Public textWin As New IFTextWindow
        Public Commands As New List(Of String)
        Public MessageLevel As Integer
        Private sysVars As New Dictionary(Of String, Integer)
        Private sigFig As Integer = 4

        Public ReadOnly Property db() As IFDatabase
            Get
                Return m_db
            End Get
        End Property
        Public ReadOnly Property view() As IFView
            Get
                Return m_view
            End Get
        End Property
        Public ReadOnly Property assignment() As IFAssignment
            Get
                Return m_assignment
            End Get
        End Property
        Public Function getDatabase() As IFDatabase
            Return db
        End Function
        Public Function getSelection() As IFSelection
            Return selection
        End Function
        Public Function getTextWindow() As IFTextWindow
            Return textWin
        End Function
        Public Function newGeometrySet() As IFObjectSet
            Return New IFObjectSet
        End Function
        Public Function getMajorVersionNumber() As Integer
            Return 14
        End Function
        Public Function getMinorVersionNumber() As Integer
            Return 7
        End Function
        Public Function getBuildID() As Integer
            Return 0
        End Function
        Public Function getReleaseDate() As String
            Return ""
        End Function
        Public Function unsupported() As IFModeller
            Return Me
        End Function
        Public Function getSysColour(ByVal name As String) As Integer
            Return If(name = "COLOR_WINDOW", &HFFFFFF, &HC0C0C0)
        End Function
        Public Function getCWD() As String
            Return IO.Directory.GetCurrentDirectory() & IO.Path.DirectorySeparatorChar
        End Function
        ' Message text number id with its arguments.
        Public Function localFormat(ByVal id As Integer, ByVal ParamArray args() As Object) As String
            Dim s As String = "#" & id
            For Each a As Object In args
                s &= " " & CStr(a)
            Next
            Return s
        End Function
        Public Sub processCommand(ByVal command As String)
            Commands.Add(command)
        End Sub
        Public Sub suppressMessages(ByVal level As Integer)
            MessageLevel = level
        End Sub
        Public Function getIntegerSystemVariable(ByVal name As String) As Integer
            Return If(sysVars.ContainsKey(name), sysVars(name), 0)
        End Function
        Public Sub setIntegerSystemVariable(ByVal name As String, ByVal value As Integer)
            sysVars(name) = value
        End Sub
        Public Function getDisplaySigFig() As Integer
            Return sigFig
        End Function
        Public Sub setDisplaySigFig(ByVal n As Integer)
            sigFig = n
        End Sub
        Public Sub openPrintFile(ByVal fileName As String)
            textWin.PrintFile = New IO.StreamWriter(fileName)
        End Sub
        Public Sub closePrintFile()
            If textWin.PrintFile IsNot Nothing Then textWin.PrintFile.Close()
            textWin.PrintFile = Nothing
        End Sub
        Public Sub printWizard(ByVal what As String, ByVal how As String)
            textWin.writeLine(what & " " & how)
        End Sub
        ' Reads text as a number in the given locale ("C" = invariant); 0 when it succeeds.
        Public Function convertFromString(ByVal text As Object, ByRef value As Object, ByRef showUnits As Object, ByRef name As Object, Optional ByVal locale As Object = Nothing) As Integer
            Dim d As Double
            Dim ci As CultureInfo = If(CStr(locale) = "C", CultureInfo.InvariantCulture, CultureInfo.CurrentCulture)
            If Not Double.TryParse(CStr(text), NumberStyles.Float, ci, d) Then Return 1
            value = d
            Return 0
        End Function
        Public Function convertToString(ByVal value As Object, ByVal showAllUnits As Object, Optional ByVal locale As Object = Nothing) As String
            Dim ci As CultureInfo = If(CStr(locale) = "C", CultureInfo.InvariantCulture, CultureInfo.CurrentCulture)
            Return CDbl(value).ToString("R", ci)
        End Function
    End Class

    ' Any object of the model (point, line, surface, element, node, group, attribute, loadset ...).
    Public Class IFDatabaseMember
        Public Kind As String
        Public Name As String
        Public ID As Integer
        Public Coordinates() As Double
        Public LOFs As New List(Of Object)
        Public Values As New Dictionary(Of String, Object)
        Public AssignedTo As New List(Of Object)

        Public Function getID() As Integer
            Return ID
        End Function
        Public Function getName() As String
            Return Name
        End Function
        Public Function getCoordinates() As Object
            Return Coordinates
        End Function
        Public Function countLOF() As Integer
            Return LOFs.Count
        End Function
        Public Function getLOF(ByVal i As Integer) As Object
            Return LOFs(i)
        End Function
        Public Function getLOFs() As Object
            Return LOFs.ToArray()
        End Function
        Public Function getNodes() As Object
            Return LOFs.ToArray()
        End Function
        Public Sub getXYZ(ByRef x As Object, ByRef y As Object, ByRef z As Object)
            x = Coordinates(0) : y = Coordinates(1) : z = Coordinates(2)
        End Sub
        ' Setters of the modeller's attribute objects: they keep the value and return the object.
        Public Function setValue(ByVal key As String, ByVal ParamArray v() As Object) As IFDatabaseMember
            Values(key) = v
            Return Me
        End Function
        Public Sub assignTo(ByVal ParamArray target() As Object)
            AssignedTo.Add(target)
        End Sub
        Public Sub deassignFrom(ByVal ParamArray target() As Object)
            AssignedTo.Clear()
        End Sub
    End Class

    Public Class IFLine
        Inherits IFDatabaseMember
    End Class
    Public Class IFSurface
        Inherits IFDatabaseMember
    End Class
    Public Class IFMeshSurface
        Inherits IFDatabaseMember
        Public Sub setIrregular(ByVal ParamArray v() As Object)
            Values("Irregular") = v
        End Sub
    End Class
    Public Class IFDataset
        Inherits IFDatabaseMember
        Public Sub setValues(ByVal v As Object)
            Values("Values") = v
        End Sub
    End Class

    Public Class IFObjectSet
        Public Items As New List(Of Object)
        Public Sub add(ByVal ParamArray what() As Object)
            Items.Add(what)
        End Sub
        Public Sub remove(ByVal ParamArray what() As Object)
            Items.Clear()
        End Sub
        Public Function count(ByVal kind As String) As Integer
            Return Items.Count
        End Function
    End Class

    Public Class IFSelection
        Inherits IFObjectSet
        Public Function getObjects(ByVal kind As String) As Object
            Return Items.ToArray()
        End Function
    End Class

    Public Class IFTextWindow
        Public Lines As New List(Of String)
        Public PrintFile As IO.StreamWriter
        Public Sub writeLine(ByVal text As String)
            Lines.Add(text)
            If PrintFile IsNot Nothing Then PrintFile.WriteLine(text)
        End Sub
    End Class

    Public Class IFView
        Public ActiveLoadset As Object
        Public ResultsAveraging As Object
        Public ResultsDisplay As Object
        Public Layers As New List(Of String)
        Public Function getActiveLoadset() As Object
            Return ActiveLoadset
        End Function
        Public Sub setActiveLoadset(ByVal loadset As Object)
            ActiveLoadset = loadset
        End Sub
        Public Sub setResultsAveraging(ByVal what As Object)
            ResultsAveraging = what
        End Sub
        Public Sub setResultsDisplay(ByVal what As Object)
            ResultsDisplay = what
        End Sub
        Public Sub insertMeshLayer()
            Layers.Add("Mesh")
        End Sub
        Public Sub removeVisualiseLayer()
            Layers.Remove("Visualise")
        End Sub
    End Class

    Public Class IFAssignment
        Inherits IFDatabaseMember
        Public Function setAllDefaults() As IFAssignment
            Values.Clear()
            Return Me
        End Function
        Public Function setLoadset(ByVal loadset As Object) As IFAssignment
            Values("Loadset") = loadset
            Return Me
        End Function
        Public Function setOrientation(ByVal orientation As Object) As IFAssignment
            Values("Orientation") = orientation
            Return Me
        End Function
    End Class

    Public Class IFGeometryData
    End Class

    Public Class IFDatabase
        Public Objects As New List(Of IFDatabaseMember)
        Public OptionValues As New Dictionary(Of String, Boolean)
        Public AnalysisUI As String
        Public MeshLock As Boolean
        Private lastID As New Dictionary(Of String, Integer)

        ' Adds a new object of the given kind with the next number of that kind.
        Public Function Add(Of T As {IFDatabaseMember, New})(ByVal kind As String, ByVal name As String) As T
            Dim o As New T
            o.Kind = kind.ToUpperInvariant()
            lastID(o.Kind) = If(lastID.ContainsKey(o.Kind), lastID(o.Kind), 0) + 1
            o.ID = lastID(o.Kind)
            o.Name = If(name, o.Kind & " " & o.ID)
            Objects.Add(o)
            Return o
        End Function
        Public Function AddPoint(ByVal x As Double, ByVal y As Double, ByVal z As Double, Optional ByVal kind As String = "POINT") As IFDatabaseMember
            Dim p As IFDatabaseMember = Add(Of IFDatabaseMember)(kind, Nothing)
            p.Coordinates = New Double() {x, y, z}
            Return p
        End Function
        Private Function OfKind(ByVal kind As String) As List(Of IFDatabaseMember)
            kind = kind.ToUpperInvariant().TrimEnd("S"c)
            Return Objects.FindAll(Function(o) o.Kind = kind)
        End Function
        Private Function Find(ByVal kind As String, ByVal key As Object) As IFDatabaseMember
            For Each o As IFDatabaseMember In OfKind(kind)
                If (TypeOf key Is String AndAlso o.Name = CStr(key)) OrElse (Not TypeOf key Is String AndAlso o.ID = CInt(key)) Then Return o
            Next
            Return Nothing
        End Function

        Public ReadOnly Property options() As IFDatabase
            Get
                Return Me
            End Get
        End Property
        Public Sub setBoolean(ByVal name As String, ByVal value As Boolean)
            OptionValues(name) = value
        End Sub
        Public Sub setAnalysisUI(ByVal name As String)
            AnalysisUI = name
        End Sub
        Public Sub setMeshLock(ByVal value As Boolean)
            MeshLock = value
        End Sub
        Public FileName As String = ""
        Public Function getDBFilenameNoExtension() As String
            Return FileName
        End Function
        Public Sub closeAllResults()
        End Sub
        Public Function getModelUnits() As IFDatabase
            Return Me
        End Function
        Public Function getShortLengthName() As String
            Return "m"
        End Function

        Public Function getObjects(ByVal kind As String, Optional ByVal which As String = "All") As Object
            Return OfKind(kind).ToArray()
        End Function
        Public Function getObject(ByVal kind As String, ByVal key As Object) As Object
            Return Find(kind, key)
        End Function
        Public Function getElementByNumber(ByVal n As Integer) As Object
            Return Find("Element", n)
        End Function
        Public Function createLineByCoordinates(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double) As IFLine
            Dim l As IFLine = Add(Of IFLine)("LINE", Nothing)
            l.LOFs.Add(AddPoint(x1, y1, z1))
            l.LOFs.Add(AddPoint(x2, y2, z2))
            Return l
        End Function
        Public Function countLines() As Integer
            Return OfKind("Line").Count
        End Function
        Public Function getLine(ByVal i As Integer) As Object
            Return OfKind("Line")(i)
        End Function
        Public Function getLineByNumber(ByVal n As Integer) As Object
            Return Find("Line", n)
        End Function
        Public Function getLargestPointNumber() As Integer
            Return If(lastID.ContainsKey("POINT"), lastID("POINT"), 0)
        End Function
        Public Function getPointByNumber(ByVal n As Integer) As Object
            Return Find("Point", n)
        End Function
        Public Function countSurfaces() As Integer
            Return OfKind("Surface").Count
        End Function
        Public Function getSurface(ByVal i As Integer) As Object
            Return OfKind("Surface")(i)
        End Function
        Public Function createGroup(ByVal name As String) As Object
            Return Add(Of IFDatabaseMember)("GROUP", name)
        End Function
        Public Function countGroups() As Integer
            Return OfKind("Group").Count
        End Function
        Public Function getGroup(ByVal i As Integer) As Object
            Return OfKind("Group")(i)
        End Function
        Public Function getGroupByName(ByVal name As String) As Object
            Return Find("Group", name)
        End Function

        Public Function createDataset(ByVal name As String) As IFDataset
            Return Add(Of IFDataset)("DATASET", name)
        End Function
        Public Function createLoadcase(ByVal name As String, Optional ByVal analysis As String = "") As Object
            Return Add(Of IFDatabaseMember)("LOADSET", name)
        End Function
        Public Function createIMD(ByVal name As String) As Object
            Return Add(Of IFDatabaseMember)("LOADSET", name)
        End Function
        Public Function getLoadsets(ByVal ParamArray filter() As Object) As Object
            Return OfKind("Loadset").ToArray()
        End Function
        Public Function getLoadset(ByVal key As Object, ByVal ParamArray ids() As Object) As Object
            Return Find("Loadset", key)
        End Function
        Public Sub deleteLoadset(ByVal name As String)
            Objects.Remove(Find("Loadset", name))
        End Sub

        ' Attributes: kept by kind (MESH, MATERIAL, LOADING, SUPPORT, CONSTRAINT, GEOMETRIC).
        Private Function Attr(ByVal kind As String, ByVal name As String, ParamArray v() As Object) As IFDatabaseMember
            Return Add(Of IFDatabaseMember)(kind, name).setValue(kind, v)
        End Function
        Public Function createMeshSurface(ByVal name As String) As IFMeshSurface
            Return Add(Of IFMeshSurface)("MESH", name)
        End Function
        Public Function createMeshLine(ByVal name As String) As Object
            Return Attr("MESH", name)
        End Function
        Public Function createFieldIsotropicMaterial(ByVal name As String, ByVal ParamArray v() As Object) As Object
            Return Attr("MATERIAL", name, v)
        End Function
        Public Function createGeometricSurface(ByVal name As String) As Object
            Return Attr("GEOMETRIC", name)
        End Function
        Public Function createSupportThermal(ByVal name As String) As Object
            Return Attr("SUPPORT", name)
        End Function
        Public Function createInternalHeatLoading(ByVal name As String, ByVal ParamArray v() As Object) As Object
            Return Attr("LOADING", name, v)
        End Function
        Public Function createLoadingDiscretePoint(ByVal name As String) As Object
            Return Attr("LOADING", name)
        End Function
        Public Function createBeamPointLoading(ByVal ParamArray v() As Object) As Object
            Return Attr("LOADING", Nothing, v)
        End Function
        Public Function createConstraintConstant(ByVal name As String) As Object
            Return Attr("CONSTRAINT", name)
        End Function
        Public Function getAttribute(ByVal kind As String, ByVal name As String) As Object
            Return Find(kind, name)
        End Function
        Public Function getAttributes(ByVal kind As String, Optional ByVal which As String = "All") As Object
            Return OfKind(kind).ToArray()
        End Function
        Public Function getLargestAttributeID(ByVal kind As String) As Integer
            Return If(lastID.ContainsKey(kind.ToUpperInvariant()), lastID(kind.ToUpperInvariant()), 0)
        End Function
        Public Sub deleteAttribute(ByVal a As Object)
            Objects.Remove(a)
        End Sub
        Public Sub deleteAttributes(ByVal kind As String, Optional ByVal which As String = "All")
            Objects.RemoveAll(Function(o) o.Kind = kind.ToUpperInvariant())
        End Sub
    End Class

End Namespace
