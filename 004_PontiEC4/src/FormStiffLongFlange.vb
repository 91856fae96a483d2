' Edits the longitudinal stiffeners of one flange of a bridge segment, either top or bottom as
' chosen by Component, split into a left (SX) and a right (DX) part. The parameterized constructor
' stores the segment, the CBeff section list and the application path, and Load then copies the
' chosen flange pair into the controls. ManageFormObject runs on load, on every option click and
' on reset, and sets which inputs are active and which picture is shown. The beta menu fills the
' four beta boxes by interpolating between sections. OK runs CheckData and CheckInputBetaOnOk,
' which collect numbered flags in Errore and texts in MsgErrore, writes the controls back into the
' segment and refreshes the main form's binding.
Imports System.Globalization

Public Class FormStiffLongFlange

    ''' <summary>
    ''' Caption for every message box here and the title passed to CheckErrorType.
    ''' </summary>
    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' The parameterized constructor replaces this with the caller's segment. Load reads the flange
    ''' values from it, OK writes them into its flange objects, and the beta grid and
    ''' AggiornaStringheBeta read it again.
    ''' </summary>
    Private Concio As New CSezioneFase
    ''' <summary>
    ''' Sections with abscissa X, length Le and Posizione. The beta calculation interpolates between
    ''' consecutive entries, so it needs at least two entries in ascending X to produce values.
    ''' </summary>
    Private SezCaratt As New List(Of CBeff)

    Private msg(1) As String
    ''' <summary>
    ''' Holds enumComponent.Top (0) or Bottom (1). It selects the flange pair (TopFlangeSX/DX or
    ''' BottomFlangeSX/DX), the total width (bsup or binf), the thickness (tsup or tinf), the
    ''' caption and the TOP/BOTTOM part of the bitmap name. The parameterless constructor leaves it
    ''' at 0, that is Top.
    ''' </summary>
    Private Component As Integer
    Private Enum enumComponent
        Top = 0
        Bottom = 1
    End Enum
    ''' <summary>
    ''' Base folder for the flange pictures, which ManageFormObject loads from RefAppPath &amp;
    ''' "/Bmp/".
    ''' </summary>
    Private RefAppPath As String
    ''' <summary>
    ''' One flag per check, with the same index as MsgErrore. The checks only set flags to True, and
    ''' CheckErrorType receives both arrays together. CheckData also reads Errore(2) and Errore(3)
    ''' back to decide whether to run the further n checks.
    ''' </summary>
    Private Errore(51) As Boolean
    ''' <summary>
    ''' InitializeLanguage fills most slots from resources. Slots 21, 22, 24, 25, 27, 28, 30 and 31
    ''' are composed at check time, because their text includes the current station count.
    ''' </summary>
    Private MsgErrore(51) As String
    ''' <summary>
    ''' Separator for the station list and for the beta strings. A beta string with more than one
    ''' value needs exactly as many space-separated values as there are stations.
    ''' </summary>
    Private SepStr As String = " "

    Private Sub FormStiffLongFlange_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    ''' <summary>
    ''' Relies on the parameterized constructor having already set Component and Concio. Without
    ''' that call it shows a fresh segment as Top.
    ''' </summary>
    Private Sub FormStiffLongFlange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If Component = enumComponent.Top Then
            Me.Text = My.Resources.FormStiffLongFlange_msg0 & " ( " & Concio.Nome & " )"
        Else
            Me.Text = My.Resources.FormStiffLongFlange_msg1 & " ( " & Concio.Nome & " )"
        End If
        ' The cache reset comes before any flange property is read into the boxes.
        Concio.ResetVariabiliCache()
        With Concio

            ' IIf returns Object, so the members inside this block are late bound on whichever
            ' flange object was selected. Numbers are written with the invariant culture so the
            ' decimal point is '.', which is the only separator Val reads back on OK. For example,
            ' Val("1200.5") gives 1200.5, while "1200,5" would give 1200.
            With IIf(Component = enumComponent.Top, .TopFlangeSX, .BottomFlangeSX)
                Me.OptIsVshapedSX.Checked = .IsVshaped
                Me.OptIsLshapedSX.Checked = .IsLshaped
                Me.OptIsTshapedSX.Checked = .IsTshaped
                Me.OptIsNoStiffenedSX.Checked = .IsNoStiffened
                Me.TxtNstiffSX.Text = Convert.ToString(.Nstiff, CultureInfo.InvariantCulture)
                ' Setting Txtbsx raises Txtbsx_TextChanged, which overwrites Txtbdx with the total
                ' width minus bsx. The DX block below then sets Txtbdx again, so the stored DX
                ' width is what finally shows.
                Me.Txtbsx.Text = Convert.ToString(.b, CultureInfo.InvariantCulture)
                Me.OptIsInternalSX.Checked = .IsInternal
                Me.OptIsOutstandSX.Checked = .IsOutstand
                Me.TxtbIsx.Text = Convert.ToString(.bI, CultureInfo.InvariantCulture)
                Me.TxtbIIsx.Text = Convert.ToString(.bII, CultureInfo.InvariantCulture)
                Me.TxtbIIIsx.Text = Convert.ToString(.bIII, CultureInfo.InvariantCulture)
                Me.TxtbIVsx.Text = Convert.ToString(.bIV, CultureInfo.InvariantCulture)
                Me.TxtbVIsx.Text = Convert.ToString(.bVI, CultureInfo.InvariantCulture)
                Me.TxttslIIIsx.Text = Convert.ToString(.tslIII, CultureInfo.InvariantCulture)
                Me.TxttslIVsx.Text = Convert.ToString(.tslIV, CultureInfo.InvariantCulture)
                ' Beta strings are shown as stored, one value per station separated by SepStr, or
                ' a single value.
                Me.TxtBetaSLESX.Text = .StringaBetaSLE
                Me.TxtBetaSLUSX.Text = .StringabetaSLU
                Me.ChkIsIncludeAreaStiffSX.Checked = .IsIncludeAreaStiff
                Me.TxtKsigmaSX.Text = Convert.ToString(.KsigmaInput, CultureInfo.InvariantCulture)
                Me.TxtcTetaSX.Text = Convert.ToString(.usercTeta, CultureInfo.InvariantCulture)

            End With

            ' Same mapping as the SX block, for the right-hand flange object of the same
            ' component.
            With IIf(Component = enumComponent.Top, .TopFlangeDX, .BottomFlangeDX)
                Me.OptIsVshapedDX.Checked = .IsVshaped
                Me.OptIsLshapedDX.Checked = .IsLshaped
                Me.OptIsTshapedDX.Checked = .IsTshaped
                Me.OptIsNoStiffenedDX.Checked = .IsNoStiffened
                Me.TxtNstiffDX.Text = Convert.ToString(.Nstiff, CultureInfo.InvariantCulture)
                Me.Txtbdx.Text = Convert.ToString(.b, CultureInfo.InvariantCulture)
                Me.OptIsInternalDX.Checked = .IsInternal
                Me.OptIsOutstandDX.Checked = .IsOutstand
                Me.TxtbIdx.Text = Convert.ToString(.bI, CultureInfo.InvariantCulture)
                Me.TxtbIIdx.Text = Convert.ToString(.bII, CultureInfo.InvariantCulture)
                Me.TxtbIIIdx.Text = Convert.ToString(.bIII, CultureInfo.InvariantCulture)
                Me.TxtbIVDX.Text = Convert.ToString(.bIV, CultureInfo.InvariantCulture)
                Me.TxtbVIdx.Text = Convert.ToString(.bVI, CultureInfo.InvariantCulture)
                Me.TxttslIIIdx.Text = Convert.ToString(.tslIII, CultureInfo.InvariantCulture)
                Me.TxttslIVdx.Text = Convert.ToString(.tslIV, CultureInfo.InvariantCulture)
                Me.TxtBetaSLEDX.Text = .StringaBetaSLE
                Me.TxtBetaSLUDX.Text = .StringabetaSLU

                Me.ChkIsIncludeAreaStiffDX.Checked = .IsIncludeAreaStiff
                Me.TxtKsigmaDX.Text = Convert.ToString(.KsigmaInput, CultureInfo.InvariantCulture)
                Me.TxtcTetaDX.Text = Convert.ToString(.usercTeta, CultureInfo.InvariantCulture)
            End With

            ' Runs after both sides are filled, so the enabled states and pictures match the
            ' stored shape and position options. Each call touches only its own side's controls
            ' and picture, so the DX/SX order does not matter.
            ManageFormObject("DX", Me.OptIsVshapedDX.Checked, Me.OptIsLshapedDX.Checked, Me.OptIsTshapedDX.Checked, Me.OptIsNoStiffenedDX.Checked, Me.OptIsInternalDX.Checked, _
                             Me.GrbGeometricDX, _
                             Me.LblbIIDX, Me.TxtbIIdx, _
                             Me.LblbIdx, Me.TxtbIdx, _
                             Me.LbltslIVDX, Me.TxttslIVdx, _
                             Me.LblbVIdx, Me.TxtbVIdx, _
                             Me.LbltslIIIDX, Me.ChkIsIncludeAreaStiffDX.Checked, _
                             Me.TxtKsigmaDX, _
                             Me.LblKsigmaDX, Me.LblSigmaDX, Me.LblNstiffDX, Me.TxtcTetaDX, Me.LblcTetaDX, Me.LblTetaDX)

            ManageFormObject("SX", Me.OptIsVshapedSX.Checked, Me.OptIsLshapedSX.Checked, Me.OptIsTshapedSX.Checked, Me.OptIsNoStiffenedSX.Checked, Me.OptIsInternalSX.Checked, _
                             Me.GrbGeometricSX, _
                             Me.LblbIISX, Me.TxtbIIsx, _
                             Me.LblbIsx, Me.TxtbIsx, _
                             Me.LbltslIVSX, Me.TxttslIVsx, _
                             Me.LblbVIsx, Me.TxtbVIsx, _
                             Me.LbltslIIISX, Me.ChkIsIncludeAreaStiffSX.Checked, _
                             Me.TxtKsigmaSX, _
                             Me.LblKsigmaSX, Me.LblSigmaSX, Me.LblNstiffSX, Me.TxtcTetaSX, Me.LblcTetaSX, Me.LblTetaSX)
        End With
    End Sub

    ''' <summary>
    ''' Reloads the four beta boxes from the chosen flange pair of the segment. It is called after
    ''' the beta grid closes, so the boxes show whatever the grid left in the segment.
    ''' </summary>
    Public Sub AggiornaStringheBeta()
        If Component = enumComponent.Top Then
            TxtBetaSLESX.Text = Concio.TopFlangeSX.StringaBetaSLE
            TxtBetaSLEDX.Text = Concio.TopFlangeDX.StringaBetaSLE
            TxtBetaSLUSX.Text = Concio.TopFlangeSX.StringabetaSLU
            TxtBetaSLUDX.Text = Concio.TopFlangeDX.StringabetaSLU
        Else
            TxtBetaSLESX.Text = Concio.BottomFlangeSX.StringaBetaSLE
            TxtBetaSLEDX.Text = Concio.BottomFlangeDX.StringaBetaSLE
            TxtBetaSLUSX.Text = Concio.BottomFlangeSX.StringabetaSLU
            TxtBetaSLUDX.Text = Concio.BottomFlangeDX.StringabetaSLU
        End If
    End Sub

    ''' <summary>
    ''' Component is set before InitializeLanguage, which also receives it as a parameter. Concio
    ''' and SezCaratt take the caller's objects, so the later reads and writes go to them. The grid
    ''' menu handler is attached here because it has no Handles clause.
    ''' </summary>
    Public Sub New(ByVal RfApPth As String, ByVal Cmpnent As Integer, ByRef inpConcio As CSezioneFase, ByRef inpSezCaratt As List(Of CBeff))

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        Component = Cmpnent
        InitializeLanguage(Cmpnent)
        RefAppPath = RfApPth
        Concio = inpConcio
        SezCaratt = inpSezCaratt
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        AddHandler GridCoefBetaToolStripMenuItem.Click, AddressOf GridCoefBetaToolStripMenuItem_Click
    End Sub

    ''' <summary>
    ''' The designer constructor leaves Concio as a new segment, Component as Top and RefAppPath
    ''' unset. It does not call InitializeLanguage, so the MsgErrore texts stay empty.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        AddHandler GridCoefBetaToolStripMenuItem.Click, AddressOf GridCoefBetaToolStripMenuItem_Click
    End Sub

    ''' <summary>
    ''' The beta values of this flange, one row per section of the segment; OK in the grid writes
    ''' them to the segment, and the boxes here show them again.
    ''' </summary>
    Private Sub GridCoefBetaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The grid form gets the segment, the component and the current texts of the four beta
        ' boxes. After the modal dialog returns, however it was closed, the boxes are refreshed
        ' from the segment.
        Dim FrmGriglia As New FormGrigliaInpShearLag
        FrmGriglia.InitializeComponent(Concio, Component, TxtBetaSLESX.Text, TxtBetaSLEDX.Text, TxtBetaSLUSX.Text, TxtBetaSLUDX.Text)
        FrmGriglia.ShowDialog()
        AggiornaStringheBeta()
    End Sub

    ''' <summary>
    ''' Handles all six DX options, shape and position alike, since either kind changes which inputs
    ''' apply and which picture is shown.
    ''' </summary>
    Private Sub OptIsLshapedDX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIsTshapedDX.Click, OptIsNoStiffenedDX.Click, OptIsInternalDX.Click, OptIsVshapedDX.Click, OptIsOutstandDX.Click, OptIsLshapedDX.Click
        ManageFormObject("DX", Me.OptIsVshapedDX.Checked, Me.OptIsLshapedDX.Checked, Me.OptIsTshapedDX.Checked, Me.OptIsNoStiffenedDX.Checked, Me.OptIsInternalDX.Checked, _
                         Me.GrbGeometricDX, _
                         Me.LblbIIDX, Me.TxtbIIdx, _
                         Me.LblbIdx, Me.TxtbIdx, _
                         Me.LbltslIVDX, Me.TxttslIVdx, _
                         Me.LblbVIdx, Me.TxtbVIdx, _
                         Me.LbltslIIIDX, Me.ChkIsIncludeAreaStiffDX.Checked, _
                         Me.TxtKsigmaDX, _
                         Me.LblKsigmaDX, Me.LblSigmaDX, Me.LblNstiffDX, Me.TxtcTetaDX, Me.LblcTetaDX, Me.LblTetaDX)
    End Sub

    ''' <summary>
    ''' Same as the DX handler, with the SX options, controls and picture.
    ''' </summary>
    Private Sub OptIsLshapedSX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIsVshapedSX.Click, OptIsTshapedSX.Click, OptIsNoStiffenedSX.Click, OptIsInternalSX.Click, OptIsOutstandSX.Click, OptIsLshapedSX.Click
        ManageFormObject("SX", Me.OptIsVshapedSX.Checked, Me.OptIsLshapedSX.Checked, Me.OptIsTshapedSX.Checked, Me.OptIsNoStiffenedSX.Checked, Me.OptIsInternalSX.Checked, _
                         Me.GrbGeometricSX, _
                         Me.LblbIISX, Me.TxtbIIsx, _
                         Me.LblbIsx, Me.TxtbIsx, _
                         Me.LbltslIVSX, Me.TxttslIVsx, _
                         Me.LblbVIsx, Me.TxtbVIsx, _
                         Me.LbltslIIISX, Me.ChkIsIncludeAreaStiffSX.Checked, _
                         Me.TxtKsigmaSX, _
                         Me.LblKsigmaSX, Me.LblSigmaSX, Me.LblNstiffSX, Me.TxtcTetaSX, Me.LblcTetaSX, Me.LblTetaSX)
    End Sub

    ''' <summary>
    ''' Sets the enabled state and labels of one side's inputs from its shape and position flags,
    ''' then swaps in the matching picture. L/T shapes use bI and tslIV but not bII. V shapes use bI
    ''' and bII but not tslIV. For both, bVI is active only when the stiffeners are outstand. With
    ''' no stiffener, the whole geometry group box is disabled, and its children are inert through
    ''' the container whatever their own state. If no shape option is checked, the group box keeps
    ''' its previous state.
    ''' </summary>
    Private Sub ManageFormObject(ByVal StrDXSX As String,
                                 ByVal IsVshape As Boolean, _
                                 ByVal IsLShape As Boolean, _
                                 ByVal IsTShape As Boolean, _
                                 ByVal IsNOStiff As Boolean, _
                                 ByVal IsInt As Boolean, _
                                 ByVal GrpBox As GroupBox, _
                                 ByVal LblbII As Label, _
                                 ByVal TxtbII As TextBox, _
                                 ByVal LblbI As Label, _
                                 ByVal TxtbI As TextBox, _
                                 ByVal LbltslIV As Label, _
                                 ByVal TxttslIV As TextBox, _
                                 ByVal LblbVI As Label, _
                                 ByVal TxtbVI As TextBox, _
                                 ByVal LbltslIII As Label, _
                                 ByVal IsInludeCalc As Boolean, _
                                 ByVal TxtKsingma As TextBox, ByVal LblKsigma As Label, _
                                 ByVal LblSigma As Label, ByVal LblNstiff As Label, ByVal TxtcTeta As TextBox, ByVal LblcTeta As Label, _
                                 ByVal LblTeta As Label)

        If IsLShape Or IsTShape Then
            GrpBox.Enabled = True
            LblbII.Enabled = False
            TxtbII.Enabled = False
            LbltslIV.Enabled = True
            TxttslIV.Enabled = True
            LblbI.Enabled = True
            TxtbI.Enabled = True
            If IsInt Then
                TxtbVI.Enabled = False
                LblbVI.Enabled = False
            Else
                TxtbVI.Enabled = True
                LblbVI.Enabled = True
            End If
        ElseIf IsVshape Then
            GrpBox.Enabled = True
            LblbII.Enabled = True
            TxtbII.Enabled = True
            LbltslIV.Enabled = False
            TxttslIV.Enabled = False

            TxtbI.Enabled = True
            LblbI.Enabled = True
            TxtbI.Enabled = True
            LblbI.Enabled = True
            If IsInt Then
                TxtbVI.Enabled = False
                LblbVI.Enabled = False
            Else
                TxtbVI.Enabled = True
                LblbVI.Enabled = True
            End If

        ElseIf IsNOStiff Then
            GrpBox.Enabled = False
        End If
        ' Ksigma and cTeta are active only for a stiffened outstand side, and cTeta only for the
        ' L/T shapes. CheckData validates Ksigma under the same outstand-and-stiffened condition.
        If IsInt Then
            TxtKsingma.Enabled = False
            LblKsigma.Enabled = False
            LblSigma.Enabled = False
            TxtcTeta.Enabled = False
            LblcTeta.Enabled = False
            LblTeta.Enabled = False
        ElseIf IsNOStiff Then '' NO STIFF
            TxtKsingma.Enabled = False
            LblKsigma.Enabled = False
            LblSigma.Enabled = False
            TxtcTeta.Enabled = False
            LblcTeta.Enabled = False
            LblTeta.Enabled = False
        Else '' OUTSTAND 
            TxtKsingma.Enabled = True
            LblKsigma.Enabled = True
            LblSigma.Enabled = True
            If IsLShape Or IsTShape Then
                TxtcTeta.Enabled = True
                LblcTeta.Enabled = True
                LblTeta.Enabled = True
            Else
                TxtcTeta.Enabled = False
                LblcTeta.Enabled = False
                LblTeta.Enabled = False
            End If
        End If

        ' The label tells the user the rule CheckData applies to internal stiffeners: n at least
        ' 1.5 and a whole or half number.
        If IsInt Then
            LblNstiff.Text = "n(>=1.5)"
        Else
            LblNstiff.Text = "n"
        End If

        ' If none of the shape options is checked, the tsl label keeps its previous text.
        If IsVshape Then
            LbltslIII.Text = "tsl (mm)"
        ElseIf IsNOStiff Then
            LbltslIII.Text = "tsl (mm)"
        ElseIf IsLShape Or IsTShape Then
            LbltslIII.Text = "tsl III (mm)"
        End If
        ' When the side is unstiffened, only that side's area checkbox is disabled. A stiffened
        ' side enables only its own checkbox.
        If IsNOStiff Then
            If StrDXSX = "SX" Then
                ChkIsIncludeAreaStiffSX.Enabled = False
            End If
            If StrDXSX = "DX" Then
                ChkIsIncludeAreaStiffDX.Enabled = False
            End If

        Else
            If StrDXSX = "SX" Then ChkIsIncludeAreaStiffSX.Enabled = True
            If StrDXSX = "DX" Then ChkIsIncludeAreaStiffDX.Enabled = True
        End If


        ' Builds the picture name from the component, shape, position and side. For example, Top,
        ' L shape, outstand, SX gives RefAppPath & "/Bmp/Flange_TOP_L_OUT_SX.bmp". When no shape
        ' is checked, the shape part falls back to "NO". Image.FromFile throws if that file is
        ' absent.
        Dim CompType As String = IIf(Component = enumComponent.Top, "TOP", "BOTTOM")
        Dim FlangeShape As String = ""
        If IsNOStiff Then
            FlangeShape = "NO"
        ElseIf IsVshape Then
            FlangeShape = "V"
        ElseIf IsLShape Then
            FlangeShape = "L"
        ElseIf IsTShape Then
            FlangeShape = "T"
        Else
            FlangeShape = "NO"
        End If
        Dim FlangePosition As String = IIf(IsInt, "INT", "OUT")
        Dim FlangeLetter As String = StrDXSX
        Dim pathBmp As String = RefAppPath & "/Bmp/" & "Flange_" & CompType & "_" & FlangeShape & "_" & FlangePosition & "_" & FlangeLetter & ".bmp"
        ' The previous picture is disposed only after the new one is assigned, so the PictureBox
        ' never holds a disposed image. Disposing also releases the file lock that Image.FromFile
        ' keeps on the bitmap.
        Dim oldImage As System.Drawing.Image
        If FlangeLetter = "SX" Then
            oldImage = PicFlangeSX.Image
            PicFlangeSX.Image = System.Drawing.Image.FromFile(pathBmp)
        Else
            oldImage = PicFlangeDX.Image
            PicFlangeDX.Image = System.Drawing.Image.FromFile(pathBmp)
        End If
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Keeps the two parts summing to the flange width: bdx = total − bsx, rounded to one decimal.
    ''' For example, with bsup = 3000, typing 1200.5 sets bdx to "1799.5". Text that
    ''' CheckPosZeroNumber rejects leaves bdx unchanged. Programmatic assignments to Txtbsx, in Load
    ''' and in CmdClear, fire this handler too.
    ''' </summary>
    Private Sub Txtbsx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtbsx.TextChanged
        Dim bTot As Double = IIf(Component = enumComponent.Top, Concio.bsup, Concio.binf)
        If CheckPosZeroNumber(Me.Txtbsx.Text) Then
            Me.Txtbdx.Text = Math.Round(bTot - Val(Me.Txtbsx.Text), 1).ToString(CultureInfo.InvariantCulture)
        End If
    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click

        ' Uses And, not AndAlso, so CheckInputBetaOnOk runs even when CheckData fails, and
        ' empty-beta flags are reported in the same message pass. On failure the form stays open
        ' and nothing is written.
        If CheckData() And CheckInputBetaOnOk() Then
            With Concio
                ''''''''''' SX
                With IIf(Component = enumComponent.Top, .TopFlangeSX, .BottomFlangeSX)
                    .IsVshaped = Me.OptIsVshapedSX.Checked
                    .IsLshaped = Me.OptIsLshapedSX.Checked
                    .IsTshaped = Me.OptIsTshapedSX.Checked
                    .IsNoStiffened = Me.OptIsNoStiffenedSX.Checked
                    .Nstiff = Val(Me.TxtNstiffSX.Text)
                    .b = Val(Me.Txtbsx.Text)
                    .IsInternal = Me.OptIsInternalSX.Checked
                    .bI = Val(Me.TxtbIsx.Text)
                    .bII = Val(Me.TxtbIIsx.Text)
                    .bIII = Val(Me.TxtbIIIsx.Text)
                    .bIV = Val(Me.TxtbIVsx.Text)
                    .bVI = Val(Me.TxtbVIsx.Text)
                    .tslIII = Val(Me.TxttslIIIsx.Text)
                    .tslIV = Val(Me.TxttslIVsx.Text)
                    .StringaBetaSLE = Me.TxtBetaSLESX.Text
                    .StringabetaSLU = Me.TxtBetaSLUSX.Text

                    .IsIncludeAreaStiff = Me.ChkIsIncludeAreaStiffSX.Checked
                    .KsigmaInput = Val(Me.TxtKsigmaSX.Text)
                    .usercTeta = Val(Me.TxtcTetaSX.Text)
                End With
                ''''''''''' DX
                With IIf(Component = enumComponent.Top, .TopFlangeDX, .BottomFlangeDX)
                    .IsVshaped = Me.OptIsVshapedDX.Checked
                    .IsLshaped = Me.OptIsLshapedDX.Checked
                    .IsTshaped = Me.OptIsTshapedDX.Checked
                    .IsNoStiffened = Me.OptIsNoStiffenedDX.Checked
                    .Nstiff = Val(Me.TxtNstiffDX.Text)
                    .b = Val(Me.Txtbdx.Text)
                    .IsInternal = Me.OptIsInternalDX.Checked
                    .bI = Val(Me.TxtbIdx.Text)
                    .bII = Val(Me.TxtbIIdx.Text)
                    .bIII = Val(Me.TxtbIIIdx.Text)
                    .bIV = Val(Me.TxtbIVDX.Text)
                    .bVI = Val(Me.TxtbVIdx.Text)
                    .tslIII = Val(Me.TxttslIIIdx.Text)
                    .tslIV = Val(Me.TxttslIVdx.Text)
                    .StringaBetaSLE = Me.TxtBetaSLEDX.Text
                    .StringabetaSLU = Me.TxtBetaSLUDX.Text
                    .IsIncludeAreaStiff = Me.ChkIsIncludeAreaStiffDX.Checked
                    .KsigmaInput = Val(Me.TxtKsigmaDX.Text)
                    .usercTeta = Val(Me.TxtcTetaDX.Text)
                End With


            End With
            ' Passing False to ResetBindings tells the main geometry form's bound controls that
            ' only values changed, not the list schema, so they re-read the segment just edited.
            FormPrincipale.frmGeometria.CSezioneFaseBindingSource.ResetBindings(False)
            Me.Close()
        Else
            CheckErrorType(Errore, MsgErrore, NomeApp)
        End If
    End Sub
    ''' <summary>
    ''' Flags each empty beta box, with a message quoting the station count. For example, the
    ''' station list "0 20 40" splits into three tokens, so nstaz = 3. CheckData builds the same
    ''' message texts in these slots.
    ''' </summary>
    Private Function CheckInputBetaOnOk() As Boolean
        Dim chk As Boolean = True
        Dim nstaz As Integer
        nstaz = UBound(Split(Concio.StringaElencoAscisse, SepStr)) + 1
        If Len(TxtBetaSLESX.Text) = 0 Then
            MsgErrore(21) = My.Resources.FormStiffLongFlange_MsgErrore20 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(nstaz) & My.Resources.FormStiffLongFlange_MsgErrore19
            Errore(21) = True
            chk = False
        End If
        If Len(TxtBetaSLEDX.Text) = 0 Then
            MsgErrore(24) = My.Resources.FormStiffLongFlange_MsgErrore23 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(nstaz) & My.Resources.FormStiffLongFlange_MsgErrore19
            Errore(24) = True
            chk = False
        End If
        If Len(TxtBetaSLUSX.Text) = 0 Then
            MsgErrore(27) = My.Resources.FormStiffLongFlange_MsgErrore26 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(nstaz) & My.Resources.FormStiffLongFlange_MsgErrore19
            Errore(27) = True
            chk = False
        End If
        If Len(TxtBetaSLUDX.Text) = 0 Then
            MsgErrore(30) = My.Resources.FormStiffLongFlange_MsgErrore29 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(nstaz) & My.Resources.FormStiffLongFlange_MsgErrore19
            Errore(30) = True
            chk = False
        End If
        Return chk
    End Function
    ''' <summary>
    ''' Runs in three stages. First come field checks, each raising its own flag. The width-sum and
    ''' stiffener-fit checks run only if every field check passed, so they never see unparsable
    ''' text. The beta string checks run in every case. chk is only ever lowered, so a single pass
    ''' flags every problem found.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim chk As Boolean = True
        ''controllo bSX
        If Not CheckPosZeroNumber(Me.Txtbsx.Text) Then chk = False : Errore(0) = True
        ''controllo bDX
        If Not CheckPosZeroNumber(Me.Txtbdx.Text) Then chk = False : Errore(1) = True

        ''controllo coeff diffusione
        If Me.OptIsOutstandSX.Checked And Not Me.OptIsNoStiffenedSX.Checked Then
            If Not CheckNumber(Me.TxtKsigmaSX.Text) Then chk = False : Errore(42) = True
            If Not CheckPosZeroNumber(Me.TxtcTetaSX.Text) Then chk = False : Errore(45) = True
        End If
        If Me.OptIsOutstandDX.Checked And Not Me.OptIsNoStiffenedDX.Checked Then
            If Not CheckNumber(Me.TxtKsigmaDX.Text) Then chk = False : Errore(43) = True
            If Not CheckPosZeroNumber(Me.TxtcTetaDX.Text) Then chk = False : Errore(46) = True

        End If
        ''Controllo n SX
        If Not CheckPosZeroNumber(Me.TxtNstiffSX.Text) Then chk = False : Errore(2) = True
        ' The extra n rules run only when n itself parsed. Internal stiffened n must be a whole or
        ' half number and at least 1.5: 2.5 passes, while 1 and 1.7 fail. Outstand n must be an
        ' integer, so 2.5 fails there.
        If Not Errore(2) Then
            If Me.OptIsInternalSX.Checked AndAlso Not Me.OptIsNoStiffenedSX.Checked AndAlso (Not IsIntOrHhalf(Val(Me.TxtNstiffSX.Text)) Or Val(Me.TxtNstiffSX.Text) < 1.5) Then chk = False : Errore(15) = True
            If Me.OptIsOutstandSX.Checked And Not IsInteger(Val(Me.TxtNstiffSX.Text)) Then chk = False : Errore(40) = True
        End If

        ''Controllo n DX
        If Not CheckPosZeroNumber(Me.TxtNstiffDX.Text) Then chk = False : Errore(3) = True
        If Not Errore(3) Then
            If Me.OptIsInternalDX.Checked AndAlso Not Me.OptIsNoStiffenedDX.Checked AndAlso (Not IsIntOrHhalf(Val(Me.TxtNstiffDX.Text)) Or Val(Me.TxtNstiffDX.Text) < 1.5) Then chk = False : Errore(16) = True
            If Me.OptIsOutstandDX.Checked And Not IsInteger(Val(Me.TxtNstiffDX.Text)) Then chk = False : Errore(41) = True
        End If
        ''Controllo bi SX
        If Not CheckPosZeroNumber(Me.TxtbIsx.Text) Then chk = False : Errore(4) = True
        ''Controllo bi DX
        If Not CheckPosZeroNumber(Me.TxtbIdx.Text) Then chk = False : Errore(33) = True

        ''Controllo bii DX
        If Not CheckPosZeroNumber(Me.TxtbIIdx.Text) Then chk = False : Errore(5) = True
        ''Controllo biii DX
        If Not CheckPosZeroNumber(Me.TxtbIIIdx.Text) Then chk = False : Errore(6) = True
        ''Controllo bIV dx
        If Not CheckPosZeroNumber(Me.TxtbIVDX.Text) Then chk = False : Errore(7) = True
        ''Controllo bvi DX
        If Not CheckPosZeroNumber(Me.TxtbVIdx.Text) Then chk = False : Errore(8) = True
        ''Controllo bvi SX
        If Not CheckPosZeroNumber(Me.TxtbVIsx.Text) Then chk = False : Errore(34) = True

        ''Controllo tslIII DX
        If Not CheckPosZeroNumber(Me.TxttslIIIdx.Text) Then chk = False : Errore(9) = True

        ''Controllo tslIV DX
        If (Me.OptIsLshapedDX.Checked OrElse Me.OptIsTshapedDX.Checked) AndAlso Not CheckPosZeroNumber(Me.TxttslIVdx.Text) Then chk = False : Errore(10) = True
        ''Controllo bii, biii, bIV, tslIII e tslIV SX
        If Not CheckPosZeroNumber(Me.TxtbIIsx.Text) Then chk = False : Errore(47) = True
        If Not CheckPosZeroNumber(Me.TxtbIIIsx.Text) Then chk = False : Errore(48) = True
        If Not CheckPosZeroNumber(Me.TxtbIVsx.Text) Then chk = False : Errore(49) = True
        If Not CheckPosZeroNumber(Me.TxttslIIIsx.Text) Then chk = False : Errore(50) = True
        If (Me.OptIsLshapedSX.Checked OrElse Me.OptIsTshapedSX.Checked) AndAlso Not CheckPosZeroNumber(Me.TxttslIVsx.Text) Then chk = False : Errore(51) = True
        If chk Then


            ''Controllo bSX + bDX = b
            If Val(Me.Txtbsx.Text) > 0 And Val(Me.Txtbdx.Text) > 0 Then
                Dim bSX As Double = Val(Me.Txtbsx.Text)
                Dim bDX As Double = Val(Me.Txtbdx.Text)

                ' The total width of the chosen flange (bsup for Top, binf otherwise) and the sum
                ' of the two parts are compared in tenths, the precision to which the widths are
                ' rounded, allowing one tenth for the rounding of the two parts. For example,
                ' 1200.5 + 1799.5 = 3000 passes.
                If Math.Abs(Math.Round(CDbl(IIf(Component = enumComponent.Top, Concio.bsup, Concio.binf)) * 10) - Math.Round((bSX + bDX) * 10)) > 1 Then chk = False : Errore(39) = True

            End If

            '''controllo sbalzi
            ''Controllo se bSX-(nsSX-1)*bisx-bisx/2 >0
            If Val(Me.Txtbsx.Text) > 0 And Not Me.OptIsNoStiffenedSX.Checked Then
                If Me.OptIsInternalSX.Checked Then
                    Dim bSX As Double = Val(Me.Txtbsx.Text)
                    Dim nSX As Double = Val(Me.TxtNstiffSX.Text)
                    Dim bIsx As Double = Val(Me.TxtbIsx.Text)
                    Dim bIISX As Double = Val(Me.TxtbIIsx.Text)

                    If Me.OptIsLshapedSX.Checked Or Me.OptIsTshapedSX.Checked Then
                        If bSX - (nSX - 1) * bIsx - bIsx / 2 < 0 Then chk = False : Errore(11) = True
                    Else
                        If bSX - nSX * bIISX - (nSX - 1) * bIsx - bIsx / 2 < 0 Then chk = False : Errore(12) = True
                    End If
                Else
                    Dim bSX As Double = Val(Me.Txtbsx.Text)
                    Dim nSX As Integer = Val(Me.TxtNstiffSX.Text)
                    Dim bIsx As Double = Val(Me.TxtbIsx.Text)
                    Dim bVISX As Double = Val(Me.TxtbVIsx.Text)
                    Dim bIISX As Double = Val(Me.TxtbIIsx.Text)

                    If Me.OptIsLshapedSX.Checked Or Me.OptIsTshapedSX.Checked Then
                        If bSX - bVISX - (nSX - 1) * bIsx < 0 Then chk = False : Errore(13) = True
                    Else
                        If bSX - bVISX - nSX * bIISX - (nSX - 1) * bIsx < 0 Then chk = False : Errore(14) = True
                    End If
                End If
            End If


            ' Same fit rules for the DX part, with flags 35 to 38.
            If Val(Me.Txtbdx.Text) > 0 And Not Me.OptIsNoStiffenedDX.Checked Then
                If Me.OptIsInternalDX.Checked Then
                    Dim bDX As Double = Val(Me.Txtbdx.Text)
                    Dim nDX As Double = Val(Me.TxtNstiffDX.Text)
                    Dim bIdx As Double = Val(Me.TxtbIdx.Text)
                    Dim bIIdx As Double = Val(Me.TxtbIIdx.Text)

                    If Me.OptIsLshapedDX.Checked Or Me.OptIsTshapedDX.Checked Then
                        If bDX - (nDX - 1) * bIdx - bIdx / 2 < 0 Then chk = False : Errore(35) = True
                    Else
                        If bDX - nDX * bIIdx - (nDX - 1) * bIdx - bIdx / 2 < 0 Then chk = False : Errore(36) = True
                    End If
                Else
                    Dim bDX As Double = Val(Me.Txtbdx.Text)
                    Dim nDX As Integer = Val(Me.TxtNstiffDX.Text)
                    Dim bIdx As Double = Val(Me.TxtbIdx.Text)
                    Dim bVIdx As Double = Val(Me.TxtbVIdx.Text)
                    Dim bIIdx As Double = Val(Me.TxtbIIdx.Text)

                    If Me.OptIsLshapedDX.Checked Or Me.OptIsTshapedDX.Checked Then
                        If bDX - bVIdx - (nDX - 1) * bIdx < 0 Then chk = False : Errore(37) = True
                    Else
                        If bDX - bVIdx - (nDX) * bIIdx - (nDX - 1) * bIdx < 0 Then chk = False : Errore(38) = True
                    End If
                End If
            End If
        End If

        ''CONTROLLO DATI BETA
        Dim arr = Split(Concio.StringaElencoAscisse, SepStr)

        MsgErrore(21) = My.Resources.FormStiffLongFlange_MsgErrore20 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(UBound(arr) + 1) & My.Resources.FormStiffLongFlange_MsgErrore19
        MsgErrore(22) = My.Resources.FormStiffLongFlange_MsgErrore20 & My.Resources.FormStiffLongFlange_MsgErrore44
        ChekDataBeta(chk, Errore(21), Errore(22), Me.TxtBetaSLESX.Text)
        MsgErrore(24) = My.Resources.FormStiffLongFlange_MsgErrore23 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(UBound(arr) + 1) & My.Resources.FormStiffLongFlange_MsgErrore19
        MsgErrore(25) = My.Resources.FormStiffLongFlange_MsgErrore23 & My.Resources.FormStiffLongFlange_MsgErrore44
        ChekDataBeta(chk, Errore(24), Errore(25), Me.TxtBetaSLEDX.Text)
        MsgErrore(27) = My.Resources.FormStiffLongFlange_MsgErrore26 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(UBound(arr) + 1) & My.Resources.FormStiffLongFlange_MsgErrore19
        MsgErrore(28) = My.Resources.FormStiffLongFlange_MsgErrore26 & My.Resources.FormStiffLongFlange_MsgErrore44
        ChekDataBeta(chk, Errore(27), Errore(28), Me.TxtBetaSLUSX.Text)
        MsgErrore(30) = My.Resources.FormStiffLongFlange_MsgErrore29 & My.Resources.FormStiffLongFlange_MsgErrore18 & CStr(UBound(arr) + 1) & My.Resources.FormStiffLongFlange_MsgErrore19
        MsgErrore(31) = My.Resources.FormStiffLongFlange_MsgErrore29 & My.Resources.FormStiffLongFlange_MsgErrore44
        ChekDataBeta(chk, Errore(30), Errore(31), Me.TxtBetaSLUDX.Text)

        Return chk
    End Function

    ''' <summary>
    ''' Skips the check when the station list or the beta string is empty. Empty beta boxes are
    ''' reported by CheckInputBetaOnOk instead. The count must match only when the string has more
    ''' than one value, so a single "1" is accepted for any number of stations. For example,
    ''' stations "0 20 40" with beta "1 0.9" gives upper bounds 2 and 1 and raises err1. Every token
    ''' must pass CheckNumber, including empty tokens left by doubled separators.
    ''' </summary>
    Private Sub ChekDataBeta(ByRef chkdt As Boolean, ByRef err1 As Boolean, ByRef err2 As Boolean, ByVal StringaBeta As String)
        If Len(Concio.StringaElencoAscisse) > 0 And Len(StringaBeta) > 0 Then
            Dim arr = Split(Concio.StringaElencoAscisse, SepStr)
            Dim arrSLE = Split(StringaBeta, SepStr)
            If UBound(arrSLE) > 0 Then
                If UBound(arr) <> UBound(arrSLE) Then
                    chkdt = False
                    err1 = True
                End If
            End If
            Dim CHKBETA As Boolean = True
            For i As Integer = 0 To UBound(arrSLE)
                If Not CheckNumber(arrSLE(i)) Then CHKBETA = False

            Next
            If Not CHKBETA Then
                chkdt = False
                err2 = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes without writing the boxes back to the segment.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets both parts to unstiffened, each half of the total width, with all four betas set to
    ''' 1; other boxes keep their text. Setting Txtbsx first fires Txtbsx_TextChanged, which sets
    ''' bdx to total − half, and the next line sets bdx to the half. With binf = 3001, both parts
    ''' end at 1500.5. Setting Checked in code does not raise the options' Click handlers, so
    ''' ManageFormObject is called explicitly below.
    ''' </summary>
    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDefault.Click

        Me.OptIsVshapedDX.Checked = False
        Me.OptIsLshapedDX.Checked = False
        Me.OptIsTshapedDX.Checked = False
        Me.OptIsNoStiffenedDX.Checked = True
        Me.OptIsVshapedSX.Checked = False
        Me.OptIsLshapedSX.Checked = False
        Me.OptIsTshapedSX.Checked = False
        Me.OptIsNoStiffenedSX.Checked = True
        Me.GrbGeometricDX.Enabled = False
        Me.GrbGeometricSX.Enabled = False

        If Component = enumComponent.Top Then
            Me.Txtbsx.Text = Math.Round(Concio.bsup / 2, 1).ToString(CultureInfo.InvariantCulture)
            Me.Txtbdx.Text = Math.Round(Concio.bsup / 2, 1).ToString(CultureInfo.InvariantCulture)
        Else
            Me.Txtbsx.Text = Math.Round(Concio.binf / 2, 1).ToString(CultureInfo.InvariantCulture)
            Me.Txtbdx.Text = Math.Round(Concio.binf / 2, 1).ToString(CultureInfo.InvariantCulture)
        End If

        Me.TxtBetaSLESX.Text = 1
        Me.TxtBetaSLEDX.Text = 1
        Me.TxtBetaSLUSX.Text = 1
        Me.TxtBetaSLUDX.Text = 1
        ManageFormObject("DX", Me.OptIsVshapedDX.Checked, Me.OptIsLshapedDX.Checked, Me.OptIsTshapedDX.Checked, Me.OptIsNoStiffenedDX.Checked, Me.OptIsInternalDX.Checked, _
                         Me.GrbGeometricDX, _
                         Me.LblbIIDX, Me.TxtbIIdx, _
                         Me.LblbIdx, Me.TxtbIdx, _
                         Me.LbltslIVDX, Me.TxttslIVdx, _
                         Me.LblbVIdx, Me.TxtbVIdx, _
                         Me.LbltslIIIDX, Me.ChkIsIncludeAreaStiffDX.Checked, _
                         Me.TxtKsigmaDX, _
                         Me.LblKsigmaDX, Me.LblSigmaDX, Me.LblNstiffDX, Me.TxtcTetaDX, Me.LblcTetaDX, Me.LblTetaDX)

        ManageFormObject("SX", Me.OptIsVshapedSX.Checked, Me.OptIsLshapedSX.Checked, Me.OptIsTshapedSX.Checked, Me.OptIsNoStiffenedSX.Checked, Me.OptIsInternalSX.Checked, _
                         Me.GrbGeometricSX, _
                         Me.LblbIISX, Me.TxtbIIsx, _
                         Me.LblbIsx, Me.TxtbIsx, _
                         Me.LbltslIVSX, Me.TxttslIVsx, _
                         Me.LblbVIsx, Me.TxtbVIsx, _
                         Me.LbltslIIISX, Me.ChkIsIncludeAreaStiffSX.Checked, _
                         Me.TxtKsigmaSX, _
                         Me.LblKsigmaSX, Me.LblSigmaSX, Me.LblNstiffSX, Me.TxtcTetaSX, Me.LblcTetaSX, Me.LblTetaSX)
    End Sub

    ''' <summary>
    ''' Fills the four beta boxes from the section list. It needs a station list, checked first, and
    ''' at least one section. The boxes are emptied before CheckData, and ChekDataBeta skips empty
    ''' strings, so stale beta text cannot block the calculation. If CheckData fails, the boxes stay
    ''' empty and the errors are shown.
    ''' </summary>
    Private Sub CalcBetaShLagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcBetaShLagToolStripMenuItem.Click
        If Len(Concio.StringaElencoAscisse) > 0 Then
            Dim ArrStAsc = Split(Concio.StringaElencoAscisse, SepStr)

            If SezCaratt.Count > 0 Then
                ' Parallel arrays indexed like SezCaratt. The interval search reads ArrAsc as
                ' ascending. With a single section the inner loop has no interval to test and
                ' every beta stays 0.
                Dim ArrAsc(SezCaratt.Count - 1) As Double
                Dim ArrLe(SezCaratt.Count - 1) As Double
                Dim ArrPos(SezCaratt.Count - 1) As CBeff.TipoPosizione
                For i As Integer = 0 To UBound(ArrAsc)
                    ArrAsc(i) = SezCaratt(i).X
                    ArrLe(i) = SezCaratt(i).Le
                    ArrPos(i) = SezCaratt(i).Posizione

                Next
                ' One slot per station. A station that matches no interval keeps 0 and is written
                ' out as 0.
                Dim bsbeta_SLESX(UBound(ArrStAsc)) As Double
                Dim bsbeta_SLEDX(UBound(ArrStAsc)) As Double
                Dim bsbeta_SLUSX(UBound(ArrStAsc)) As Double
                Dim bsbeta_SLUDX(UBound(ArrStAsc)) As Double
                TxtBetaSLESX.Text = ""
                TxtBetaSLUSX.Text = ""
                TxtBetaSLEDX.Text = ""
                TxtBetaSLUDX.Text = ""
                If CheckData() Then
                    For i As Integer = 0 To UBound(ArrStAsc)
                        For k As Integer = 0 To UBound(ArrAsc) - 1
                            ' The station string is converted to Double for the comparison, and
                            ' the interval is half-open, except that the last one also includes
                            ' its end. With sections at 0, 20 and 40, station 30 falls in k = 1 and
                            ' is interpolated halfway between the sections at 20 and 40. A station
                            ' at 40 takes the value at that section, and a station beyond 40
                            ' matches no interval and keeps the array default of 0.
                            If ArrStAsc(i) >= ArrAsc(k) And (ArrStAsc(i) < ArrAsc(k + 1) Or (k = UBound(ArrAsc) - 1 And ArrStAsc(i) = ArrAsc(k + 1))) Then

                                ' Both sides use the thickness of the chosen flange, tsup for Top
                                ' and tinf otherwise.
                                Dim tf As Double
                                If Component = enumComponent.Top Then
                                    tf = Concio.tsup
                                Else
                                    tf = Concio.tinf
                                End If
                                Dim asc() As Double = {ArrAsc(k), ArrAsc(k + 1)}

                                ' Two panels with the SX geometry, one per end of the interval.
                                ' They differ only in the section's Le and Posizione, and their
                                ' betaSLE and betaSLU values are interpolated at the station
                                ' abscissa by Funzioni.Interpola.
                                Dim ZFL1 As New CPannelliFlange(Val(Me.Txtbsx.Text), tf, Me.OptIsNoStiffenedSX.Checked, Me.OptIsVshapedSX.Checked, Me.OptIsLshapedSX.Checked, Me.OptIsTshapedSX.Checked, Val(Me.TxtNstiffSX.Text), Val(Me.TxtbIIsx.Text), Val(Me.TxtbIIIsx.Text), Val(Me.TxtbIVsx.Text), Val(Me.TxttslIIIsx.Text), Val(Me.TxttslIVsx.Text), _
                                                                ArrLe(k), ArrPos(k))
                                Dim ZFL2 As New CPannelliFlange(Val(Me.Txtbsx.Text), tf, Me.OptIsNoStiffenedSX.Checked, Me.OptIsVshapedSX.Checked, Me.OptIsLshapedSX.Checked, Me.OptIsTshapedSX.Checked, Val(Me.TxtNstiffSX.Text), Val(Me.TxtbIIsx.Text), Val(Me.TxtbIIIsx.Text), Val(Me.TxtbIVsx.Text), Val(Me.TxttslIIIsx.Text), Val(Me.TxttslIVsx.Text), _
                                                                ArrLe(k + 1), ArrPos(k + 1))

                                Dim BetaSE() As Double = {ZFL1.betaSLE, ZFL2.betaSLE}
                                Dim BetaSU() As Double = {ZFL1.betaSLU, ZFL2.betaSLU}
                                bsbeta_SLESX(i) = Funzioni.Interpola(asc, BetaSE, ArrStAsc(i))
                                bsbeta_SLUSX(i) = Funzioni.Interpola(asc, BetaSU, ArrStAsc(i))
                                ' Same pair of panels built from the DX boxes, interpolated the
                                ' same way for the right part.
                                Dim ZFLD1 As New CPannelliFlange(Val(Me.Txtbdx.Text), tf, Me.OptIsNoStiffenedDX.Checked, Me.OptIsVshapedDX.Checked, Me.OptIsLshapedDX.Checked, Me.OptIsTshapedDX.Checked, Val(Me.TxtNstiffDX.Text), Val(Me.TxtbIIdx.Text), Val(Me.TxtbIIIdx.Text), Val(Me.TxtbIVDX.Text), Val(Me.TxttslIIIdx.Text), Val(Me.TxttslIVdx.Text), _
                                                          ArrLe(k), ArrPos(k))
                                Dim ZFLD2 As New CPannelliFlange(Val(Me.Txtbdx.Text), tf, Me.OptIsNoStiffenedDX.Checked, Me.OptIsVshapedDX.Checked, Me.OptIsLshapedDX.Checked, Me.OptIsTshapedDX.Checked, Val(Me.TxtNstiffDX.Text), Val(Me.TxtbIIdx.Text), Val(Me.TxtbIIIdx.Text), Val(Me.TxtbIVDX.Text), Val(Me.TxttslIIIdx.Text), Val(Me.TxttslIVdx.Text), _
                                                          ArrLe(k + 1), ArrPos(k + 1))
                                Dim BetaDE() As Double = {ZFLD1.betaSLE, ZFLD2.betaSLE}
                                Dim BetaDU() As Double = {ZFLD1.betaSLU, ZFLD2.betaSLU}
                                bsbeta_SLEDX(i) = Funzioni.Interpola(asc, BetaDE, ArrStAsc(i))
                                bsbeta_SLUDX(i) = Funzioni.Interpola(asc, BetaDU, ArrStAsc(i))
                            End If
                        Next k
                    Next i
                    TxtBetaSLESX.Text = ""
                    TxtBetaSLUSX.Text = ""
                    TxtBetaSLEDX.Text = ""
                    TxtBetaSLUDX.Text = ""

                    ' Joins the values with SepStr, each rounded to three decimals, with no
                    ' trailing separator. Three stations therefore give three space-separated
                    ' values per box, matching the count ChekDataBeta checks.
                    For i As Integer = 0 To UBound(ArrStAsc)
                        If i < UBound(ArrStAsc) Then
                            TxtBetaSLESX.Text = TxtBetaSLESX.Text & Math.Round(bsbeta_SLESX(i), 3) & SepStr
                            TxtBetaSLUSX.Text = TxtBetaSLUSX.Text & Math.Round(bsbeta_SLUSX(i), 3) & SepStr
                            TxtBetaSLEDX.Text = TxtBetaSLEDX.Text & Math.Round(bsbeta_SLEDX(i), 3) & SepStr
                            TxtBetaSLUDX.Text = TxtBetaSLUDX.Text & Math.Round(bsbeta_SLUDX(i), 3) & SepStr
                        Else
                            TxtBetaSLESX.Text = TxtBetaSLESX.Text & Math.Round(bsbeta_SLESX(i), 3)
                            TxtBetaSLUSX.Text = TxtBetaSLUSX.Text & Math.Round(bsbeta_SLUSX(i), 3)
                            TxtBetaSLEDX.Text = TxtBetaSLEDX.Text & Math.Round(bsbeta_SLEDX(i), 3)
                            TxtBetaSLUDX.Text = TxtBetaSLUDX.Text & Math.Round(bsbeta_SLUDX(i), 3)
                        End If
                    Next
                Else
                    ' CheckData has already set the flags, and this reports them together.
                    CheckErrorType(Errore, MsgErrore, NomeApp)
                End If
            Else
                MsgBox(My.Resources.FormStiffLongFlange_MsgErrore32, MsgBoxStyle.Critical, NomeApp)
            End If
        Else
            MsgBox(My.Resources.FormStiffLongFlange_MsgErrore17, MsgBoxStyle.Critical, NomeApp)

        End If
    End Sub


    ''' <summary>
    ''' Fills the fixed error texts. The parameter shadows the Component field, and both branches
    ''' assign the same caption resource. Load later replaces the caption set here with one that
    ''' includes the segment name.
    ''' </summary>
    Private Sub InitializeLanguage(ByVal Component As Integer)

        Me.Text = My.Resources.FormStiffLongFlange_msg0
        If Component = enumComponent.Top Then
            msg(0) = My.Resources.FormStiffLongFlange_msg0
        Else
            msg(0) = My.Resources.FormStiffLongFlange_msg0
        End If

        MsgErrore(0) = My.Resources.FormStiffLongFlange_MsgErrore0
        MsgErrore(1) = My.Resources.FormStiffLongFlange_MsgErrore1
        MsgErrore(2) = My.Resources.FormStiffLongFlange_MsgErrore2
        MsgErrore(3) = My.Resources.FormStiffLongFlange_MsgErrore3
        MsgErrore(4) = My.Resources.FormStiffLongFlange_MsgErrore4
        MsgErrore(5) = My.Resources.FormStiffLongFlange_MsgErrore5
        MsgErrore(6) = My.Resources.FormStiffLongFlange_MsgErrore6
        MsgErrore(7) = My.Resources.FormStiffLongFlange_MsgErrore7
        MsgErrore(8) = My.Resources.FormStiffLongFlange_MsgErrore8
        MsgErrore(9) = My.Resources.FormStiffLongFlange_MsgErrore9
        MsgErrore(10) = My.Resources.FormStiffLongFlange_MsgErrore10
        MsgErrore(11) = My.Resources.FormStiffLongFlange_MsgErrore11
        MsgErrore(12) = My.Resources.FormStiffLongFlange_MsgErrore12
        MsgErrore(13) = My.Resources.FormStiffLongFlange_MsgErrore13
        MsgErrore(14) = My.Resources.FormStiffLongFlange_MsgErrore14
        MsgErrore(15) = My.Resources.FormStiffLongFlange_MsgErrore15
        MsgErrore(16) = My.Resources.FormStiffLongFlange_MsgErrore16
        MsgErrore(17) = My.Resources.FormStiffLongFlange_MsgErrore17
        MsgErrore(18) = My.Resources.FormStiffLongFlange_MsgErrore18
        MsgErrore(19) = My.Resources.FormStiffLongFlange_MsgErrore19
        MsgErrore(20) = My.Resources.FormStiffLongFlange_MsgErrore20

        MsgErrore(23) = My.Resources.FormStiffLongFlange_MsgErrore23

        MsgErrore(26) = My.Resources.FormStiffLongFlange_MsgErrore26
        MsgErrore(29) = My.Resources.FormStiffLongFlange_MsgErrore29
        MsgErrore(32) = My.Resources.FormStiffLongFlange_MsgErrore32
        MsgErrore(33) = My.Resources.FormStiffLongFlange_MsgErrore33
        MsgErrore(34) = My.Resources.FormStiffLongFlange_MsgErrore34
        MsgErrore(35) = My.Resources.FormStiffLongFlange_MsgErrore35
        MsgErrore(36) = My.Resources.FormStiffLongFlange_MsgErrore36
        MsgErrore(37) = My.Resources.FormStiffLongFlange_MsgErrore37
        MsgErrore(38) = My.Resources.FormStiffLongFlange_MsgErrore38
        MsgErrore(39) = My.Resources.FormStiffLongFlange_MsgErrore39
        MsgErrore(40) = My.Resources.FormStiffLongFlange_MsgErrore40
        MsgErrore(41) = My.Resources.FormStiffLongFlange_MsgErrore41
        MsgErrore(42) = My.Resources.FormStiffLongFlange_MsgErrore42
        MsgErrore(43) = My.Resources.FormStiffLongFlange_MsgErrore43
        MsgErrore(44) = My.Resources.FormStiffLongFlange_MsgErrore44
        MsgErrore(45) = My.Resources.FormStiffLongFlange_MsgErrore45
        MsgErrore(46) = My.Resources.FormStiffLongFlange_MsgErrore46
        MsgErrore(47) = My.Resources.FormStiffLongFlange_MsgErrore47
        MsgErrore(48) = My.Resources.FormStiffLongFlange_MsgErrore48
        MsgErrore(49) = My.Resources.FormStiffLongFlange_MsgErrore49
        MsgErrore(50) = My.Resources.FormStiffLongFlange_MsgErrore50
        MsgErrore(51) = My.Resources.FormStiffLongFlange_MsgErrore51

    End Sub


    ''' <summary>
    ''' Opens the effective-width calculation on the main form's SezCarattBeff list, not on this
    ''' form's SezCaratt. The form is shown modally and disposed when closed.
    ''' </summary>
    Private Sub ShLagStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShLagStripMenuItem.Click
        Using f As New FormCalcBeff(FormPrincipale.SezCarattBeff)
            f.ShowDialog()
        End Using
    End Sub

End Class
