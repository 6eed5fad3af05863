Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Fenvovo.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Print"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SilverForm3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SilverForm3"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SilverMain() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SilverMain"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SilverSplash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SilverSplash"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Silverabout() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Silverabout"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Silvercomment() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Silvercomment"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Silverfootnotes() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Silverfootnotes"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Silverlicense() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Silverlicense"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _new() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_new"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property adobe() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("adobe"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculator() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calculator"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caution5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("caution5"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mdflag2ws21() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mdflag2ws21"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preview() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("preview"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property silvercalc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("silvercalc"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yellowabout() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yellowabout"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yellowcalc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yellowcalc"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yellowcomments() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yellowcomments"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yellowfootnote() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yellowfootnote"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yellowlicense() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yellowlicense"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yellowmain() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yellowmain"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yellowform3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yellowform3"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
