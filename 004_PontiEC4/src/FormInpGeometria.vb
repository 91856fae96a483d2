''' <summary>
''' Classe di gestione input della geometria
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInpGeometria
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public field that any caller can overwrite. It is Nothing until set.
    ''' </summary>
    Public NomeApp As String
    ' Variabili globali di modulo
    'Variabile pubblica di modulo per l'input 
    Public ConcioInput As List(Of CSezioneFase)

    ''' <summary>
    ''' Variabile che definisce il concio temporaneo.
    ''' </summary>
    Public ConcioTemp As CSezioneFase

    ''' <summary>
    ''' Starts as Nothing. Any member access before it is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Public ConcioFittizioNullo As CSezioneFase

    ''' <summary>
    ''' Both arrays start as Nothing. They must be sized with ReDim before any element is read
    ''' or written, or a NullReferenceException follows.
    ''' </summary>
    Dim Errore() As Boolean
    Dim MsgErrore() As String
    ''' <summary>
    ''' Nothing until assigned. A VB string comparison with = treats Nothing as an empty string,
    ''' so an unset value compares equal to "".
    ''' </summary>
    Private CurrentLanguage As String
    ''' <summary>
    ''' Defaults to 0 until assigned.
    ''' </summary>
    Private LastIdConcioSelected As Integer

    ''' <summary>
    ''' Nothing until assigned. VB concatenation with &amp; treats Nothing as an empty string,
    ''' so an unset separator joins values with nothing between them.
    ''' </summary>
    Private SepStr As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the contained components
        ' throws, so the form's own window handle and resources are still released.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is
            ' True. On the finalizer path other managed objects may already be finalized and
            ' must not be touched. The Nothing check covers the case where the container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
