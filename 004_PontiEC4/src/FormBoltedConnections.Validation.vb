' Checks the bolted-connection inputs as the user leaves each text box and keeps the form's
' pictures and tooltips in step with the chosen bolt layout. Each text-box handler runs a check,
' shows a resource message titled NomeApp when it fails, and stores the outcome in the shared
' IsInputValid flag, which the drawing command reads before it opens the view form. Changing a
' distribution-type combo writes the choice into the selected connection's top-flange,
' bottom-flange or web object, swaps the picture and tooltip, and then re-runs the bolts-per-row
' check. Several handlers are also called directly with Nothing for the event args, so none of
' them may read e.
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class FormBoltedConnections
    Inherits System.Windows.Forms.Form

#Region "FormAction"
#Region "Textchanging handling"

    ''' <summary>
    ''' Every handler in this region follows one pattern: check the text, report a failure and set
    ''' IsInputValid. Whichever check ran last sets the flag, so a later valid field turns it back
    ''' to True even if an earlier field failed.
    ''' </summary>
    Private Sub Txte2IISup_Validating(sender As Object, e As CancelEventArgs) Handles Txte2IISup.Validating
        If Not CheckNumber(Txte2IISup.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore7, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Uses CheckPosZeroNumber instead of CheckNumber. The same Errore12 message is shared with
    ''' Txtp2Inf and Txtp2Web, so editing that resource changes all three.
    ''' </summary>
    Private Sub Txtp2Sup_Validating(sender As Object, e As CancelEventArgs) Handles Txtp2Sup.Validating
        If Not CheckPosZeroNumber(Txtp2Sup.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore12, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Errore13 and Errore14 are shared by the left and right boxes of the top flange, the bottom
    ''' flange and the web.
    ''' </summary>
    Private Sub TxttimbSupSX_Validating(sender As Object, e As CancelEventArgs) Handles TxttimbSupSX.Validating
        If Not CheckPosZeroNumber(TxttimbSupSX.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore13, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub TxttimbSupDX_Validating(sender As Object, e As CancelEventArgs) Handles TxttimbSupDX.Validating
        If Not CheckPosZeroNumber(TxttimbSupDX.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore14, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Errore15 is the shared message for the tc box of all three parts.
    ''' </summary>
    Private Sub TxttcSup_Validating(sender As Object, e As CancelEventArgs) Handles TxttcSup.Validating
        If Not CheckNumber(TxttcSup.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore15, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' CheckNbxFila receives the component type, the row-count box, this box and the distribution
    ''' combo. It fills msg by reference, so the text shown comes from the checker and not from a
    ''' fixed resource. Focus goes back to this box on failure. The row-count handler and the combo
    ''' handler also call this handler with e set to Nothing.
    ''' </summary>
    Private Sub TxtNbxFilaInf_Validating(sender As Object, e As CancelEventArgs) Handles TxtNbxFilaInf.Validating
        Dim msg As String = ""
        If Not CheckNbxFila(CConnection.ComponentType.BottomFlange, TxtNFileInf, TxtNbxFilaInf, CmbBotFlDistrType, msg) Then
            MsgBox(msg, MsgBoxStyle.Critical, NomeApp)
            TxtNbxFilaInf.Focus()
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Two-stage check. The row count is validated first, and a failure exits before the
    ''' bolts-per-row check runs. A success does not set IsInputValid to True here. The flag changes
    ''' only through the re-run below, so when the bolts box is blank the flag keeps its previous
    ''' value.
    ''' </summary>
    Private Sub TxtNFileInf_Validating(sender As Object, e As CancelEventArgs) Handles TxtNFileInf.Validating
        Dim msg As String = ""
        If Not CheckNFileFlanges(TxtNFileInf, CmbBotFlDistrType, msg) Then
            MsgBox(msg, MsgBoxStyle.Critical, NomeApp)
            TxtNFileInf.Focus()
            IsInputValid = False
            Exit Sub
        End If
        ' Len of an empty string is 0, so a bolts-per-row box the user has not filled yet is not
        ' reported. When it is filled, its check depends on the row count and must be repeated
        ' after this change.
        If Len(TxtNbxFilaInf.Text) > 0 Then
            TxtNbxFilaInf_Validating(TxtNbxFilaInf, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The bottom-flange handlers below reuse the same resource messages as the matching top-flange
    ''' and web fields.
    ''' </summary>
    Private Sub TxtdInf_Validating(sender As Object, e As CancelEventArgs) Handles TxtdInf.Validating
        If Not CheckNumber(TxtdInf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore3, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txtd0Inf_Validating(sender As Object, e As CancelEventArgs) Handles Txtd0Inf.Validating
        If Not CheckNumber(Txtd0Inf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore4, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txte1Inf_Validating(sender As Object, e As CancelEventArgs) Handles Txte1Inf.Validating
        If Not CheckNumber(Txte1Inf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore5, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txtp1Inf_Validating(sender As Object, e As CancelEventArgs) Handles Txtp1Inf.Validating
        If Not CheckPosZeroNumber(Txtp1Inf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore11, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Errore6 belongs to e2I, and Errore7 to e2II, which is shared with Txte2IISup.
    ''' </summary>
    Private Sub Txte2IInf_Validating(sender As Object, e As CancelEventArgs) Handles Txte2IInf.Validating
        If Not CheckNumber(Txte2IInf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore6, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txte2IIInf_Validating(sender As Object, e As CancelEventArgs) Handles Txte2IIInf.Validating
        If Not CheckNumber(Txte2IIInf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore7, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txtp2Inf_Validating(sender As Object, e As CancelEventArgs) Handles Txtp2Inf.Validating
        If Not CheckPosZeroNumber(Txtp2Inf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore12, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub TxttimbInfSX_Validating(sender As Object, e As CancelEventArgs) Handles TxttimbInfSX.Validating
        If Not CheckPosZeroNumber(TxttimbInfSX.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore13, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub TxttimbInfDX_Validating(sender As Object, e As CancelEventArgs) Handles TxttimbInfDX.Validating
        If Not CheckPosZeroNumber(TxttimbInfDX.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore14, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub TxttcInf_Validating(sender As Object, e As CancelEventArgs) Handles TxttcInf.Validating
        If Not CheckNumber(TxttcInf.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore15, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the bottom-flange bolts-per-row check, but with the Web component type, the web
    ''' row-count box and the web combo.
    ''' </summary>
    Private Sub TxtNbxFilaWeb_Validating(sender As Object, e As CancelEventArgs) Handles TxtNbxFilaWeb.Validating
        Dim msg As String = ""
        If Not CheckNbxFila(CConnection.ComponentType.Web, TxtNFileWeb, TxtNbxFilaWeb, CmbWebDistrType, msg) Then
            MsgBox(msg, MsgBoxStyle.Critical, NomeApp)
            TxtNbxFilaWeb.Focus()
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' The web row count is checked inline rather than through CheckNFileFlanges. It must first
    ''' pass CheckNumber (Errore1), and only then is it tested with IsInteger (Errore2), because
    ''' ElseIf skips the integer test for text that already failed.
    ''' </summary>
    Private Sub TxtNFileWeb_Validating(sender As Object, e As CancelEventArgs) Handles TxtNFileWeb.Validating
        If Not CheckNumber(TxtNFileWeb.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore1, MsgBoxStyle.Critical, NomeApp)
            TxtNFileWeb.Focus()
            IsInputValid = False
            Exit Sub
        ElseIf Not IsInteger(TxtNFileWeb.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore2, MsgBoxStyle.Critical, NomeApp)
            TxtNFileWeb.Focus()
            IsInputValid = False
            Exit Sub
        End If
        ' When the row count passes, the web bolts-per-row box is re-validated if it holds text.
        ' That re-run is the only place this handler can set IsInputValid to True.
        If Len(TxtNbxFilaWeb.Text) > 0 Then
            TxtNbxFilaWeb_Validating(TxtNbxFilaWeb, Nothing)
        End If
    End Sub

    Private Sub TxtdWeb_Validating(sender As Object, e As CancelEventArgs) Handles TxtdWeb.Validating
        If Not CheckNumber(TxtdWeb.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore3, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txtd0Web_Validating(sender As Object, e As CancelEventArgs) Handles Txtd0Web.Validating
        If Not CheckNumber(Txtd0Web.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore4, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' The web has two e1 fields with their own messages, Errore8 and Errore9, where the bottom
    ''' flange has a single e1 field using Errore5.
    ''' </summary>
    Private Sub Txte1IWeb_Validating(sender As Object, e As CancelEventArgs) Handles Txte1IWeb.Validating
        If Not CheckNumber(Txte1IWeb.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore8, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txte1IIWeb_Validating(sender As Object, e As CancelEventArgs) Handles Txte1IIWeb.Validating
        If Not CheckNumber(Txte1IIWeb.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore9, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txtp1Web_Validating(sender As Object, e As CancelEventArgs) Handles Txtp1Web.Validating
        If Not CheckPosZeroNumber(Txtp1Web.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore11, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Errore10 is used only by the web e2 field.
    ''' </summary>
    Private Sub Txte2Web_Validating(sender As Object, e As CancelEventArgs) Handles Txte2Web.Validating
        If Not CheckNumber(Txte2Web.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore10, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub Txtp2Web_Validating(sender As Object, e As CancelEventArgs) Handles Txtp2Web.Validating
        If Not CheckPosZeroNumber(Txtp2Web.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore12, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' Errore16 is used only by TxtwWeb.
    ''' </summary>
    Private Sub TxtwWeb_Validating(sender As Object, e As CancelEventArgs) Handles TxtwWeb.Validating
        If Not CheckPosZeroNumber(TxtwWeb.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore16, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub TxttimbWebSX_Validating(sender As Object, e As CancelEventArgs) Handles TxttimbWebSX.Validating
        If Not CheckPosZeroNumber(TxttimbWebSX.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore13, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub TxttimbWebDX_Validating(sender As Object, e As CancelEventArgs) Handles TxttimbWebDX.Validating
        If Not CheckPosZeroNumber(TxttimbWebDX.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore14, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    Private Sub TxttcWeb_Validating(sender As Object, e As CancelEventArgs) Handles TxttcWeb.Validating
        If Not CheckNumber(TxttcWeb.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore15, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If
    End Sub

    ''' <summary>
    ''' The handlers from here to the end of the region only show a message. They never change
    ''' IsInputValid, so a bad value in these fields does not stop the drawing command.
    ''' </summary>
    Private Sub Txtks_Validating(sender As Object, e As CancelEventArgs) Handles Txtks.Validating
        If Not CheckNumber(Txtks.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore21, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub Txtmu_Validating(sender As Object, e As CancelEventArgs) Handles Txtmu.Validating
        If Not CheckNumber(Txtmu.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore22, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub TxtGammaM2_Validating(sender As Object, e As CancelEventArgs) Handles TxtGammaM2.Validating
        If Not CheckNumber(TxtGammaM2.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore23, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub TxtGammaM3SLU_Validating(sender As Object, e As CancelEventArgs) Handles TxtGammaM3SLU.Validating
        If Not CheckNumber(TxtGammaM3SLU.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore24, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub TxtGammaM3SLE_Validating(sender As Object, e As CancelEventArgs) Handles TxtGammaM3SLE.Validating
        If Not CheckNumber(TxtGammaM3SLE.Text) Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore25, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

#End Region
#Region "Buttons"

    ''' <summary>
    ''' Selects the category stored in Materials. Setting SelectedIndex to a value outside the
    ''' combo's item range raises ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub FormBoltedConnections_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbCategory.SelectedIndex = Materials.IdCategory
    End Sub

    ''' <summary>
    ''' The three distribution-type handlers share one shape. SelectedIndex &gt; -1 makes sure a
    ''' connection is selected, and the Nothing test skips moments when the combo has no value, such
    ''' as while it is being bound. The order is: store the value in the model, refresh the picture
    ''' and tooltip, then re-validate bolts per row, because that check reads the combo.
    ''' </summary>
    Private Sub CmbTopFlDistrType_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbTopFlDistrType.SelectedValueChanged
        If LstConnections.SelectedIndex > -1 Then
            If Not IsNothing(CmbTopFlDistrType.SelectedValue) Then
                ' A single list index selects the top flange, web and bottom flange of the same
                ' connection across ConnectTopFl, ConnectWeb and ConnectBotFl.
                ConnectTopFl(LstConnections.SelectedIndex).DistrType = CmbTopFlDistrType.SelectedValue
                UpdateFlangePicture(PicBoxTopFlange, TxtNbxFilaSup, CmbTopFlDistrType.SelectedValue)
                If Len(TxtNbxFilaSup.Text) > 0 Then
                    TxtNbxFilaSup_Validating(TxtNbxFilaSup, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub CmbBotFlDistrType_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbBotFlDistrType.SelectedValueChanged
        If LstConnections.SelectedIndex > -1 Then
            If Not IsNothing(CmbBotFlDistrType.SelectedValue) Then
                ConnectBotFl(LstConnections.SelectedIndex).DistrType = CmbBotFlDistrType.SelectedValue
                UpdateFlangePicture(PicBoxBotFlange, TxtNbxFilaInf, CmbBotFlDistrType.SelectedValue)
                If Len(TxtNbxFilaInf.Text) > 0 Then
                    TxtNbxFilaInf_Validating(TxtNbxFilaInf, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Web version of the handler above. It uses UpdateWebPicture, which covers only the two
    ''' rectangular layouts.
    ''' </summary>
    Private Sub CmbWebDistrType_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbWebDistrType.SelectedValueChanged
        If LstConnections.SelectedIndex > -1 Then
            If Not IsNothing(CmbWebDistrType.SelectedValue) Then
                ConnectWeb(LstConnections.SelectedIndex).DistrType = CmbWebDistrType.SelectedValue
                UpdateWebPicture(PicBoxWeb, TxtNbxFilaWeb, CmbWebDistrType.SelectedValue)
                If Len(TxtNbxFilaWeb.Text) > 0 Then
                    TxtNbxFilaWeb_Validating(TxtNbxFilaWeb, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works only when the form is an MDI child of FormPrincipale. The image path is RefAppPath
    ''' plus "/Bmp/" plus a file name taken from resources. The tooltip on the bolts-per-row box
    ''' depends on the layout: Tip1 for rectangular aligned and staggered 2, Tip2 for staggered 1,
    ''' and Tip3 for every trapezoidal layout.
    ''' </summary>
    Private Sub UpdateFlangePicture(ByRef picbox As PictureBox, ByRef txtbox As TextBox, ByVal id As CConnection.DistributionType)
        If Not IsNothing(CType(MdiParent, FormPrincipale)) Then
            Dim fileimg As String = CType(MdiParent, FormPrincipale).RefAppPath & "/Bmp/"
            Select Case id
                Case CConnection.DistributionType.RectangularAligned
                    fileimg &= My.Resources.FlangeRectangularAligned_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip1)
                Case CConnection.DistributionType.RectangularStaggered_1
                    fileimg &= My.Resources.FlangeRectangularStaggered1_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip2)
                Case CConnection.DistributionType.RectangularStaggered_2
                    fileimg &= My.Resources.FlangeRectangularStaggered2_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip1)
                Case CConnection.DistributionType.TrapezoidalAligned
                    fileimg &= My.Resources.FlangeTrapezoidalAligned_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip3)
                Case CConnection.DistributionType.TrapezoidalStaggered_1
                    fileimg &= My.Resources.FlangeTrapezoidalStaggered1_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip3)
                Case CConnection.DistributionType.TrapezoidalStaggered_2
                    fileimg &= My.Resources.FlangeTrapezoidalStaggered2_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip3)
            End Select
            ' The old image is kept, replaced, and only then disposed, so the PictureBox never
            ' holds a disposed image. Image.FromFile keeps its file locked until the image is
            ' disposed, so disposing releases the previous bitmap file.
            Dim oldImage As Image = picbox.Image
            picbox.Image = Image.FromFile(fileimg)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as UpdateFlangePicture, with web bitmaps and only the RectangularAligned and
    ''' RectangularStaggered_1 layouts.
    ''' </summary>
    Private Sub UpdateWebPicture(ByRef picbox As PictureBox, ByRef txtbox As TextBox, ByVal id As CConnection.DistributionType)
        If Not IsNothing(CType(MdiParent, FormPrincipale)) Then
            Dim fileimg As String = CType(MdiParent, FormPrincipale).RefAppPath & "/Bmp/"
            Select Case id
                Case CConnection.DistributionType.RectangularAligned
                    fileimg &= My.Resources.WebRectangularAligned_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip1)
                Case CConnection.DistributionType.RectangularStaggered_1
                    fileimg &= My.Resources.WebRectangularStaggered_bmp
                    TtpNbxline.SetToolTip(txtbox, My.Resources.FormBoltedConnections_Tip2)
            End Select
            Dim oldImage As Image = picbox.Image
            picbox.Image = Image.FromFile(fileimg)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the view modally with the three parts of the selected connection and the shared
    ''' Materials, but only when the last check left IsInputValid True. Any exception, such as
    ''' indexing the lists with -1 when no connection is selected or a failure inside the view form,
    ''' is shown as the NoDraw message.
    ''' </summary>
    Private Sub DrawConnectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DrawConnectionToolStripMenuItem.Click
        Try
            If IsInputValid Then
                Dim form As FormBoltedConnectionsView = New FormBoltedConnectionsView(ConnectTopFl(LstConnections.SelectedIndex), ConnectWeb(LstConnections.SelectedIndex), ConnectBotFl(LstConnections.SelectedIndex), Materials)
                form.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(My.Resources.FormBoltedConnections_NoDraw, MsgBoxStyle.Critical, NomeApp)
        End Try
    End Sub

    ''' <summary>
    ''' Each click sets both buttons of its pair. This keeps gross and net opposite for the plate
    ''' pair and, in the handlers below, for the section pair, without relying on the container's
    ''' automatic radio grouping.
    ''' </summary>
    Private Sub RbIsGrossPlate_Click(sender As Object, e As EventArgs) Handles RbIsGrossPlate.Click
        RbIsGrossPlate.Checked = True
        RbIsNetPlate.Checked = False
    End Sub

    Private Sub RbIsNetPlate_Click(sender As Object, e As EventArgs) Handles RbIsNetPlate.Click
        RbIsGrossPlate.Checked = False
        RbIsNetPlate.Checked = True
    End Sub

    Private Sub RbIsGrossSection_Click(sender As Object, e As EventArgs) Handles RbIsGrossSection.Click
        RbIsGrossSection.Checked = True
        RbIsNetSection.Checked = False
    End Sub

    Private Sub RbIsNetSection_Click(sender As Object, e As EventArgs) Handles RbIsNetSection.Click
        RbIsGrossSection.Checked = False
        RbIsNetSection.Checked = True
    End Sub

    ''' <summary>
    ''' The steel table is edited in place through a modal dialog. ResetBindings(False) then pushes
    ''' any changed values to the bound controls; False means only values are refreshed, not the
    ''' binding's schema.
    ''' </summary>
    Private Sub CmdShowSteelDatabase_Click(sender As Object, e As EventArgs) Handles CmdShowSteelDatabase.Click
        Dim Frm As FormDBSteel = New FormDBSteel(Materials.SteelTablePlates)
        Frm.ShowDialog()
        CConnectMaterialsBindingSource.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Same refresh as above, after editing the plates table in FormSteelStructural, which also
    ''' receives a resource message.
    ''' </summary>
    Private Sub CmdSteelPlates_Click(sender As Object, e As EventArgs) Handles CmdSteelPlates.Click
        Dim Frm As New FormSteelStructural(Materials.SteelTablePlates, My.Resources.FormBoltedConnectionsOut_Msg20)
        Frm.ShowDialog()
        CConnectMaterialsBindingSource.ResetBindings(False)
    End Sub

#End Region
#End Region

End Class
