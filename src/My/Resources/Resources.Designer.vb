Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("P2DViewer_Project_Maker.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property name() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("name", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property gitignore() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("gitignore", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property core() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("core", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property misc() As String
            Get
                Return ResourceManager.GetString("misc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property modules() As String
            Get
                Return ResourceManager.GetString("modules", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property P2DViewer() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("P2DViewer", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property P2DViewerNewProject() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("P2DViewerNewProject", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property P2DViewerNewProjectModule() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("P2DViewerNewProjectModule", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property P2DViewerNewProjectLibrary() As String
            Get
                Return ResourceManager.GetString("P2DViewerNewProjectLibrary", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property test1() As String
            Get
                Return ResourceManager.GetString("test1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property workspace() As String
            Get
                Return ResourceManager.GetString("workspace", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
