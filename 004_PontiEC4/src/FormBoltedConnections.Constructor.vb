' Builds the bolted-connections form from caller-supplied section, material and connection lists,
' then wires those lists to the controls through binding sources. The constructor stores the
' inputs first, fills the distribution-type combo boxes from key-to-text dictionaries, and only
' then sets the binding sources' data. The top and bottom flange combos share one six-entry choice
' list, while the web combo gets a two-entry list.
Imports System
Imports System.Collections.Generic
Imports System.Windows.Forms

Partial Public Class FormBoltedConnections
    Inherits System.Windows.Forms.Form

    Public NomeApp As String = "PontiEC4"


    Public Sub New(ByVal inpSections As List(Of CSezioneFase), ByVal inp_Materials As CConnectmaterials, ByVal inp_ConnectTopFl As List(Of CConnection), ByVal inp_ConnectBotFl As List(Of CConnection), ByVal inp_ConnectWeb As List(Of CConnection))

        ' This call is required by the designer.
        InitializeComponent()


        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent().
        Me.Sections = inpSections

        Me.ConnectTopFl = inp_ConnectTopFl
        Me.ConnectBotFl = inp_ConnectBotFl
        Me.ConnectWeb = inp_ConnectWeb
        Me.Materials = inp_Materials


        ' Keys are the DistributionType values as Integers, so a combo's SelectedValue is the
        ' integer code of the chosen layout and its display text is the matching resource string.
        ' Adding the same key twice would throw ArgumentException.
        Dim d = New Dictionary(Of Integer, String)
        d.add(CConnection.DistributionType.RectangularAligned, My.Resources.boltConnectType0)
        d.add(CConnection.DistributionType.RectangularStaggered_1, My.Resources.boltConnectType1)
        d.add(CConnection.DistributionType.RectangularStaggered_2, My.Resources.boltConnectType2)
        d.add(CConnection.DistributionType.TrapezoidalAligned, My.Resources.boltConnectType3)
        d.add(CConnection.DistributionType.TrapezoidalStaggered_1, My.Resources.boltConnectType4)
        d.add(CConnection.DistributionType.TrapezoidalStaggered_2, My.Resources.boltConnectType5)

        ' Each combo gets its own BindingSource over the same dictionary, so the top and bottom
        ' flange combos keep separate current positions.
        CmbTopFlDistrType.DataSource = New BindingSource(d, Nothing)
        CmbTopFlDistrType.DisplayMember = "Value"
        CmbTopFlDistrType.ValueMember = "key"
        CmbBotFlDistrType.DataSource = New BindingSource(d, Nothing)
        CmbBotFlDistrType.DisplayMember = "Value"
        CmbBotFlDistrType.ValueMember = "key"

        ' The web offers only the rectangular aligned and first staggered layouts.
        Dim dWebl = New Dictionary(Of Integer, String)
        dWebl.add(CConnection.DistributionType.RectangularAligned, My.Resources.boltConnectType0)
        dWebl.add(CConnection.DistributionType.RectangularStaggered_1, My.Resources.boltConnectType1)
        CmbWebDistrType.DataSource = New BindingSource(dWebl, Nothing)
        CmbWebDistrType.DisplayMember = "Value"
        CmbWebDistrType.ValueMember = "key"

        ' Binding Sources methods

        'tutte le sezioni utilizzare per la loro terminologia, non per provare flessione-taglio
        Me.CSezioneFaseBindingSource.DataSource = Sections

        ' The connection list box shows the top-flange list, which is also the source for
        ' BindingSourceTopFlange below.
        Me.BindingSourceLista.DataSource = Me.ConnectTopFl
        ' Mono clears the list box selection whenever the list is reset: the current item is the binding source's.
        LstConnections.SelectedIndex = BindingSourceLista.Position

        Me.CConnectMaterialsBindingSource.DataSource = Me.Materials

        Me.BindingSourceTopFlange.DataSource = Me.ConnectTopFl

        Me.BindingSourceWeb.DataSource = Me.ConnectWeb

        Me.BindingSourceBottomFlange.DataSource = Me.ConnectBotFl

    End Sub

End Class
