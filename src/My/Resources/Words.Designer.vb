Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Words

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Forms.Words", GetType(Words).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property frmFlip_SwDirectionValueChanged_Above() As String
            Get
                Return ResourceManager.GetString("frmFlip_SwDirectionValueChanged_Above", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmFlip_SwDirectionValueChanged_Below() As String
            Get
                Return ResourceManager.GetString("frmFlip_SwDirectionValueChanged_Below", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmFlip_SwDirectionValueChanged_Left() As String
            Get
                Return ResourceManager.GetString("frmFlip_SwDirectionValueChanged_Left", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmFlip_SwDirectionValueChanged_Right() As String
            Get
                Return ResourceManager.GetString("frmFlip_SwDirectionValueChanged_Right", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
