' Sets up the current model as a thermal section problem in one pass. It picks a single thermal
' loadcase and deletes all other loadsets. It can rebuild the surface and line meshing from the
' model's line lengths, and it makes sure surfaces carry a conductivity material and a
' unit-thickness geometric property. It then clears every support, loading and constraint, puts a
' thermal support on lines that bound only one surface and an internal heat load on all surfaces,
' and links hole surfaces through shared constant PHI constraints. All state lives in the shared
' m_modeller, db, view and assignment objects, and message suppression is turned back off at the
' end.
Imports System.Runtime.InteropServices
Imports LorvilorM14_7

Partial Public Class Utilities
    ''' <summary>
    ''' chkAutoMesh turns on remeshing, txtMaxElt divides the longest line length to give the
    ''' surface element size, and txtMinElt names and sizes the two line meshes. isError is only
    ''' ever set to True here, never cleared, so the caller must start it as False.
    ''' </summary>
    Public Sub SetSectionCalculatorProblem(ByVal chkAutoMesh As Boolean, ByVal txtMaxElt As Long, ByVal txtMinElt As Long, ByRef isError As Boolean)
        'Setup Geometry
        Dim Holes As Object = Nothing
        Dim Mesh As Object
        'End Setup Geometry
        'Setup Mesh
        Dim attr As Object = Nothing
        ' Scratch selection reused for every assignment below; each use follows the pattern add,
        ' assign, then remove("All"), so it must be empty again before the next add.
        Dim dummyset As IFObjectSet = m_modeller.newGeometrySet
        Dim maxlong As Double
        Dim minlong As Double
        Dim longx As Double
        Dim longs As Double
        Dim nHole As Long
        Dim mymeshsurface As IFMeshSurface
        Dim halfl As Long
        Dim divisions As Long
        Dim mylines As Object
        'End Setup Mesh
        'Setup Materials
        Dim dummyproperty As Object
        'End Setup Materials
        'Setup Attributes
        Dim loadset As String
        Dim myloadsets As Object
        Dim nSurface As Long
        Dim vi As Long
        Dim myobjects As Object
        Dim objectnames As String
        Dim myobject As Object
        Dim i As Long
        Dim coverHoles As Boolean
        'End Setup Attributes
        db.setAnalysisUI("Thermal")
        ' Starts as a localised default name; the prefix test further down uses it to detect that
        ' no suitable thermal loadcase was found.
        loadset = m_modeller.localFormat(18524)
        'Setup Loadset Attributes, Loadsets
        myloadsets = db.getLoadsets("Loadcase", "All", "Thermal")
        ' Takes the first thermal loadcase whose type code is 0 and stops searching.
        For vi = 0 To UBound(myloadsets)
            If myloadsets(vi).getTypeCode = 0 Then
                loadset = myloadsets(vi).getName
                Exit For
            End If
        Next vi
        myloadsets = Nothing
        ' InStr returning 1 means the name still begins with the default text (case-insensitive),
        ' so a new loadcase is created under a second localised name.
        If InStr(1, loadset, m_modeller.localFormat(18524), CompareMethod.Text) = 1 Then
            loadset = m_modeller.localFormat(18525)
            db.createLoadcase(loadset, "Thermal")
        End If
        myloadsets = db.getLoadsets("All")
        For vi = 0 To UBound(myloadsets)
            ' Deletes every loadset whose name does not contain the chosen name anywhere (InStr
            ' gives 0). For example, with the name "LC1" a loadset "LC10" is kept.
            If InStr(1, myloadsets(vi).getName, loadset, CompareMethod.Text) = 0 Then
                db.deleteLoadset(myloadsets(vi).getName)
            End If
        Next vi
        'Find Existing Holes
        Dim allGroups As Object = db.getObjects("Groups", "All")
        Dim holesExist As Boolean = False
        ' The group name is compared case-insensitively against "HOLES"; if several groups match,
        ' the last one found is used.
        For vi = 0 To UBound(allGroups)
            myobject = allGroups(vi)
            objectnames = myobject.getName
            If UCase(objectnames) = "HOLES" Then
                holesExist = True
                Holes = db.getGroupByName(objectnames)
            End If
        Next vi
        dummyset.remove("All")
        view.insertMeshLayer()
        view.removeVisualiseLayer()
        m_modeller.suppressMessages(2)
        ' The mesh lock and message suppression stay on through the whole meshing block and are
        ' released just after it.
        db.setMeshLock(True)
        ' The full surface list is kept and walked again in the constraint loop near the end.
        myobjects = db.getObjects("Surfaces", "All")
        If chkAutoMesh = True Then
            maxlong = 0
            ' Starting values chosen so the first measured line replaces both.
            minlong = 9999999
            attr = db.getAttributes("MESH", "All")
            ' Each mesh attribute is first unassigned from all features, with the assignment
            ' defaults pointed at the chosen loadset, and only then are all mesh attributes
            ' deleted.
            For i = 0 To UBound(attr)
                assignment.setAllDefaults.setLoadset(loadset)
                attr(i).deassignFrom("All")
            Next i


            attr = Nothing
            db.deleteAttributes("MESH", "All")
            'get longest and shortest line lengths
            For nHole = 0 To UBound(myobjects)
                myobject = myobjects(nHole)
                Mesh = myobject.getLOFs
                For i = 0 To (UBound(Mesh) + 1 - 1)
                    vi = Mesh(i).getID
                    longx = LineLength(Mesh(i))
                    If longx > maxlong Then
                        maxlong = longx
                    End If
                    If longx < minlong Then
                        minlong = longx
                    End If
                Next i

            Next nHole
            'set mesh
            halfl = txtMinElt
            divisions = txtMaxElt
            ' Target element size. For example, a longest line of 100 with txtMaxElt 20 gives 5.
            ' Because / is floating division, a txtMaxElt of 0 gives an infinite size rather than
            ' an error.
            longs = maxlong / divisions
            mymeshsurface = db.createMeshSurface("Surface Mesh")
            mymeshsurface.setIrregular("TFD6", longs, 90, 1.5)
            ' Creates two uniform line meshes whose names embed halfl and 2*halfl; the same names
            ' are rebuilt in the line loop below, so both places must stay in step.
            dummyproperty = db.createMeshLine("Null " & halfl).setSpacing("NULL").addSpacing(halfl).setValue("uiSpacing", "uniform")
            dummyproperty = Nothing
            dummyproperty = db.createMeshLine("Null " & halfl * 2).setSpacing("NULL").addSpacing(halfl * 2).setValue("uiSpacing", "uniform")
            dummyproperty = Nothing

            ' associateDown is switched off only while surfaces are added and is restored straight
            ' after; the same bracket wraps every add in this method.
            db.options.setBoolean("associateDown", False)
            dummyset.add("Surface", "All")
            db.options.setBoolean("associateDown", True)

            assignment.setAllDefaults.setLoadset(loadset).setOrientation("GlobalAxes")
            db.getAttribute("Mesh", "Surface Mesh").assignTo(dummyset, assignment)
            dummyset.remove("All")

            mylines = db.getObjects("Lines", "All")
            For nHole = 0 To UBound(mylines)
                myobject = mylines(nHole)
                vi = myobject.getLineTypeCode
                longx = LineLength(myobject)
                ' Short lines get a line mesh on top of the surface mesh. Type-1 lines under
                ' 2*longs get the halfl mesh; other lines under 4*longs get the 2*halfl mesh. With
                ' longs 5, a type-1 line of 8 gets "Null halfl", a line of another type of length
                ' 15 gets the doubled mesh, and a line of 25 keeps only the surface mesh.
                If vi = 1 Then
                    If longx < longs * 2 Then
                        vi = myobject.getID
                        db.options.setBoolean("associateDown", False)
                        dummyset.add("Line", vi)
                        db.options.setBoolean("associateDown", True)
                        assignment.setAllDefaults.setLoadset(loadset).setOrientation("GlobalAxes")
                        db.getAttribute("Mesh", "Null " & halfl).assignTo(dummyset, assignment)
                        dummyset.remove("All")
                    End If
                Else
                    If longx < longs * 4 Then
                        vi = myobject.getID
                        db.options.setBoolean("associateDown", False)
                        dummyset.add("Line", vi)
                        db.options.setBoolean("associateDown", True)
                        assignment.setAllDefaults.setLoadset(loadset).setOrientation("GlobalAxes")
                        db.getAttribute("Mesh", "Null " & halfl * 2).assignTo(dummyset, assignment)
                        dummyset.remove("All")
                    End If

                End If

            Next nHole
        End If
        ' Messages are re-enabled only briefly around the mesh unlock and are suppressed again for
        ' the rest of the setup.
        db.closeAllResults()
        m_modeller.suppressMessages(0)
        db.setMeshLock(False)
        m_modeller.suppressMessages(2)

        'Setup Materials
        Dim materialIsExist As Boolean
        Dim matProps As String
        Dim valueNames As Object
        ' A largest material ID above zero is taken to mean that at least one material exists.
        Dim largestMaterial As Long = db.getLargestAttributeID("MATERIAL")
        If largestMaterial > 0 Then
            attr = db.getAttributes("MATERIAL", "All")
            ' Looks for the first material that is assigned to at least one surface and whose
            ' value names at index 1 and 2 start with "k" and "C" (case-insensitive). The loop
            ' exits on the first match, leaving materialIsExist True.
            For i = 0 To UBound(attr)
                materialIsExist = False
                dummyset.remove("All")
                dummyset.add("Material", attr(i).getName)
                If dummyset.count("Surface") > 0 Then
                    materialIsExist = True
                End If
                dummyset.remove("All")
                If materialIsExist = True Then
                    valueNames = attr(i).getValueNames
                    If InStr(1, valueNames(1), "k", CompareMethod.Text) = 1 And InStr(1, valueNames(2), "C", CompareMethod.Text) = 1 Then
                        materialIsExist = True
                    Else
                        materialIsExist = False
                    End If
                    If materialIsExist = True Then
                        Exit For
                    End If
                End If
            Next i
        End If
        'END Setup Materials
        If largestMaterial > 0 And materialIsExist = True Then
            TxtMsg(m_modeller.localFormat(18526))
            ' attr still holds the full material list fetched before the search, so every material
            ' is checked, not only the one that matched.
            For i = 0 To UBound(attr)
                matProps = attr(i).getName
                dummyset.remove("All")
                dummyset.add("Material", matProps)
                If dummyset.count("Surface") = 0 Then
                    db.deleteAttribute(attr(i))
                End If
                dummyset.remove("All")
            Next i
            attr = Nothing
        Else
            'delete ALL material properties
            If largestMaterial > 0 Then
                For i = 0 To UBound(attr)
                    db.deleteAttribute(attr(i))
                Next i
                attr = Nothing
            End If
            'Set a new Material that is NOT linked to the MESH, one that is not linked in the GROUPS
            dummyproperty = db.createFieldIsotropicMaterial("Unit Conductivity", "None", 1, 1, 0)
            dummyproperty = Nothing

            db.options.setBoolean("associateDown", False)
            dummyset.add("Surface", "All")
            db.options.setBoolean("associateDown", True)
            assignment.setAllDefaults.setLoadset(loadset)
            db.getAttribute("Material", "Unit Conductivity").assignTo(dummyset, assignment)
            dummyset.remove("All")

        End If
        'END Material Setups

        'Setup Geometric Properties
        db.createGeometricSurface("Unit Thickness").setSurface(1, 0)
        db.options.setBoolean("associateDown", False)
        dummyset.add("Surface", "All")
        db.options.setBoolean("associateDown", True)
        assignment.setAllDefaults.setLoadset(loadset)
        db.getAttribute("Geometric", "Unit Thickness").assignTo(dummyset, assignment)
        dummyset.remove("All")
        'END Setup Geometric Properties

        'Setup Supports
        attr = db.getAttributes("SUPPORT", "All")
        For i = 0 To UBound(attr)
            assignment.setAllDefaults.setLoadset(loadset)
            attr(i).deassignFrom("All")
        Next i
        attr = Nothing
        db.deleteAttributes("SUPPORT", "All")
        'END Setup Supports

        'Setup Loading
        attr = db.getAttributes("LOADING", "All")
        For i = 0 To UBound(attr)
            assignment.setAllDefaults.setLoadset(loadset)
            attr(i).deassignFrom("All")
        Next i
        attr = Nothing
        db.deleteAttributes("LOADING", "All")
        'END Setup Loading

        'Setup Constraints
        attr = db.getAttributes("CONSTRAINT", "All")
        For i = 0 To UBound(attr)
            assignment.setAllDefaults.setLoadset(loadset)
            attr(i).deassignFrom("All")
        Next i
        attr = Nothing
        db.deleteAttributes("CONSTRAINT", "All")
        'END Setup Constraints

        'Setup Supports
        db.createSupportThermal("Thermal Support").setThermal("R").setSpring("Total", 0)
        'END Setup Supports

        'Setup Loadings
        db.createInternalHeatLoading("Internal Heat", 2, 0)
        'END Setup Loadings

        Dim dummyset1 As Object = m_modeller.newGeometrySet
        Dim attr_sets As Object = m_modeller.newGeometrySet
        Dim lofids As Long
        Dim elts As Object
        Dim numelts As Long
        Dim lofs As Object
        Dim numlofs As Long
        Dim singlelofs As Object
        Dim numhofs As Long
        Dim numattr As Long
        Dim toesid As Long
        Dim isParentGroup As Boolean
        Dim existingConstraint As Long
        Dim constrainttoesID As Long
        Dim curconstraint As Long

        For nHole = 0 To UBound(myobjects)
            myobject = myobjects(nHole)
            lofids = myobject.getID
            elts = myobject.getElements
            ' UBound of an empty element array is -1, so numelts is 0. Such a surface is reported
            ' with its ID, isError is set, and the surface is skipped.
            numelts = UBound(elts) + 1
            If numelts = 0 Then
                textWindow.writeLine(m_modeller.localFormat(18527, lofids))
                isError = True
            Else
                lofs = myobject.getLOFs
                numlofs = UBound(lofs) + 1
                For i = 0 To (numlofs - 1)
                    vi = lofs(i).getLineTypeCode
                    ' Lines with a type code below 4 that belong to exactly one surface are
                    ' gathered for the thermal support.
                    If vi < 4 Then
                        elts = lofs(i).getLOFs
                        numelts = UBound(elts) + 1
                        singlelofs = lofs(i).getHOFs
                        numhofs = UBound(singlelofs) + 1
                        If numhofs = 1 Then
                            dummyset1.Add("Line", lofs(i).getID)
                        End If
                    End If
                Next i
                isParentGroup = False
                ' When a Holes group exists, group membership marks hole surfaces and the
                ' neighbour-merging search is enabled. Without the group, isCoveringHole decides,
                ' and each hole surface gets its own constraint.
                If holesExist Then
                    If myobject.isParentGroup(Holes) Then
                        isParentGroup = True
                    End If
                    coverHoles = False
                Else
                    isParentGroup = myobject.isCoveringHole
                    coverHoles = True
                End If

                If isParentGroup = True Then
                    'Cover this hole surface
                    TxtMsg(m_modeller.localFormat(18529, myobject.getID))
                    toesid = 0
                    If coverHoles = False Then

                        For i = 0 To (numlofs - 1)
                            singlelofs = lofs(i).getHOFs
                            numhofs = UBound(singlelofs) + 1
                            ' Visits every other surface that shares a line with this one and
                            ' belongs to the Holes group, and reads its first constraint
                            ' assignment.
                            For vi = 0 To (numhofs - 1)
                                existingConstraint = singlelofs(vi).getID
                                If existingConstraint <> lofids Then
                                    If singlelofs(vi).isParentGroup(Holes) Then
                                        attr = singlelofs(vi).getAssignments("CONSTRAINTS")
                                        numattr = UBound(attr) + 1
                                        If numattr > 0 And toesid = 0 Then
                                            ' Mid from character 11 takes the text after the
                                            ' "Constraint" prefix (the space is dropped on
                                            ' conversion), so "Constraint 42" gives 42. This
                                            ' depends on the naming used when constraints are
                                            ' created below.
                                            toesid = Mid(attr(0).getAttribute.getName, 11)
                                        ElseIf numattr > 0 And toesid > 0 Then
                                            curconstraint = Mid(attr(0).getAttribute.getName, 11)
                                            If curconstraint <> toesid Then
                                                For nSurface = 0 To UBound(myobjects)
                                                    ' myobject is reused as this loop's variable, so
                                                    ' code later in the same outer iteration relies on
                                                    ' lofids rather than myobject.
                                                    myobject = myobjects(nSurface)
                                                    If myobject.isParentGroup(Holes) Then
                                                        constrainttoesID = myobject.getID
                                                        attr = myobject.getAssignments("CONSTRAINTS")
                                                        numattr = UBound(attr) + 1
                                                        If numattr > 0 Then
                                                            existingConstraint = Mid(attr(0).getAttribute.getName, 11)
                                                            'Switch this constraint to the other attribute
                                                            If existingConstraint = curconstraint Then
                                                                assignment.setAllDefaults
                                                                db.getAttribute("Constraint", "Constraint " & curconstraint).deassignFrom("Surface", constrainttoesID, assignment)
                                                                db.getAttribute("Constraint", "Constraint " & toesid).assignTo("Surface", constrainttoesID, assignment)
                                                            End If
                                                        End If
                                                    End If

                                                Next nSurface
                                                db.deleteAttribute(db.getAttribute("Constraint", "Constraint " & curconstraint))

                                            End If

                                        End If
                                    End If
                                End If

                            Next vi
                        Next i


                    End If
                    ' If no neighbouring hole had a constraint, a constant PHI constraint named
                    ' after this surface's ID is created. For example, hole surface 7 gets
                    ' "Constraint 7", and an adjacent hole processed later reuses 7.
                    If toesid = 0 Then
                        dummyproperty = db.createConstraintConstant("Constraint " & lofids).setConstant("PHI")
                        toesid = lofids
                    End If
                    assignment.setAllDefaults
                    db.getAttribute("Constraint", "Constraint " & toesid).assignTo("Surface", lofids, assignment)
                End If
            End If
        Next nHole
        assignment.setAllDefaults.setLoadset(loadset)
        ' Assigns the thermal support to the lines collected above, each of which bounds only one
        ' surface.
        db.getAttribute("Supports", "Thermal Support").assignTo(dummyset1, assignment)
        dummyset.remove("All")
        ' The internal heat loading goes to every surface, including hole surfaces.
        dummyset.add("Surface", "All")
        assignment.setAllDefaults.setLoadset(loadset)
        db.getAttribute("Loading", "Internal Heat").assignTo(dummyset, assignment)
        dummyset.remove("All")
        dummyset = Nothing

        ' Restores normal message output after the suppression set before the material setup.
        m_modeller.suppressMessages(0)
    End Sub
End Class
