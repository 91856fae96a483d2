'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class KeyErrorsForm

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PontiEC4.KeyErrorsForm", GetType(KeyErrorsForm).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property DetailHeadingLabel_AutoSize() As Boolean
        Get
            Return CType(ResourceManager.GetObject("DetailHeadingLabel.AutoSize", resourceCulture), Boolean)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailHeadingLabel_Location() As System.Drawing.Point
        Get
            Return CType(ResourceManager.GetObject("DetailHeadingLabel.Location", resourceCulture), System.Drawing.Point)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailHeadingLabel_Size() As System.Drawing.Size
        Get
            Return CType(ResourceManager.GetObject("DetailHeadingLabel.Size", resourceCulture), System.Drawing.Size)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailHeadingLabel_TabIndex() As Integer
        Get
            Return CType(ResourceManager.GetObject("DetailHeadingLabel.TabIndex", resourceCulture), Integer)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailHeadingLabel_Text() As String
        Get
            Return ResourceManager.GetString("DetailHeadingLabel.Text", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailsTextBox_Location() As System.Drawing.Point
        Get
            Return CType(ResourceManager.GetObject("DetailsTextBox.Location", resourceCulture), System.Drawing.Point)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailsTextBox_Multiline() As Boolean
        Get
            Return CType(ResourceManager.GetObject("DetailsTextBox.Multiline", resourceCulture), Boolean)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailsTextBox_ScrollBars() As System.Windows.Forms.ScrollBars
        Get
            Return CType(ResourceManager.GetObject("DetailsTextBox.ScrollBars", resourceCulture), System.Windows.Forms.ScrollBars)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailsTextBox_Size() As System.Drawing.Size
        Get
            Return CType(ResourceManager.GetObject("DetailsTextBox.Size", resourceCulture), System.Drawing.Size)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailsTextBox_TabIndex() As Integer
        Get
            Return CType(ResourceManager.GetObject("DetailsTextBox.TabIndex", resourceCulture), Integer)
        End Get
    End Property

    Friend Shared ReadOnly Property DetailsTextBox_WordWrap() As Boolean
        Get
            Return CType(ResourceManager.GetObject("DetailsTextBox.WordWrap", resourceCulture), Boolean)
        End Get
    End Property

    Friend Shared ReadOnly Property HeadingLabel_AutoSize() As Boolean
        Get
            Return CType(ResourceManager.GetObject("HeadingLabel.AutoSize", resourceCulture), Boolean)
        End Get
    End Property

    Friend Shared ReadOnly Property HeadingLabel_Location() As System.Drawing.Point
        Get
            Return CType(ResourceManager.GetObject("HeadingLabel.Location", resourceCulture), System.Drawing.Point)
        End Get
    End Property

    Friend Shared ReadOnly Property HeadingLabel_Size() As System.Drawing.Size
        Get
            Return CType(ResourceManager.GetObject("HeadingLabel.Size", resourceCulture), System.Drawing.Size)
        End Get
    End Property

    Friend Shared ReadOnly Property HeadingLabel_TabIndex() As Integer
        Get
            Return CType(ResourceManager.GetObject("HeadingLabel.TabIndex", resourceCulture), Integer)
        End Get
    End Property

    Friend Shared ReadOnly Property HeadingLabel_Text() As String
        Get
            Return ResourceManager.GetString("HeadingLabel.Text", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OKButton_Location() As System.Drawing.Point
        Get
            Return CType(ResourceManager.GetObject("OKButton.Location", resourceCulture), System.Drawing.Point)
        End Get
    End Property

    Friend Shared ReadOnly Property OKButton_Size() As System.Drawing.Size
        Get
            Return CType(ResourceManager.GetObject("OKButton.Size", resourceCulture), System.Drawing.Size)
        End Get
    End Property

    Friend Shared ReadOnly Property OKButton_TabIndex() As Integer
        Get
            Return CType(ResourceManager.GetObject("OKButton.TabIndex", resourceCulture), Integer)
        End Get
    End Property

    Friend Shared ReadOnly Property OKButton_Text() As String
        Get
            Return ResourceManager.GetString("OKButton.Text", resourceCulture)
        End Get
    End Property

End Class
