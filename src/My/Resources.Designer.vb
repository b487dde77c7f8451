Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's images, read from My/Resources.resx.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("JalviNex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Private Function Image(ByVal name As String) As System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name, resourceCulture), System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return Image("add")
            End Get
        End Property

        Friend ReadOnly Property anota() As System.Drawing.Bitmap
            Get
                Return Image("anota")
            End Get
        End Property

        Friend ReadOnly Property buscar() As System.Drawing.Bitmap
            Get
                Return Image("buscar")
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return Image("close")
            End Get
        End Property

        Friend ReadOnly Property credito1() As System.Drawing.Bitmap
            Get
                Return Image("credito1")
            End Get
        End Property

        Friend ReadOnly Property debito1() As System.Drawing.Bitmap
            Get
                Return Image("debito1")
            End Get
        End Property

        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Return Image("delete")
            End Get
        End Property

        Friend ReadOnly Property descuento() As System.Drawing.Bitmap
            Get
                Return Image("descuento")
            End Get
        End Property

        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return Image("edit")
            End Get
        End Property

        Friend ReadOnly Property excel1() As System.Drawing.Bitmap
            Get
                Return Image("excel1")
            End Get
        End Property

        Friend ReadOnly Property impresora() As System.Drawing.Bitmap
            Get
                Return Image("impresora")
            End Get
        End Property

        Friend ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Return Image("refresh")
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return Image("save")
            End Get
        End Property

        Friend ReadOnly Property user() As System.Drawing.Bitmap
            Get
                Return Image("user")
            End Get
        End Property
    End Module
End Namespace
