Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property grayButtonLinear() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grayButtonLinear"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grayButtonPress() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grayButtonPress"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property integerBackPanel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("integerBackPanel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toolBarColor_copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toolBarColor_copy"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toolStripColor() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toolStripColor"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
