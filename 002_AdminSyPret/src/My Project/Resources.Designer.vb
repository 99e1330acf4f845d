Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Admin_SyPret.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ico1() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico1"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico2() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico2"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico3() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico3"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico5() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico5"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico8() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico8"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico9() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico9"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico10() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico10"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico11() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico11"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico12() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico12"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico13() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico13"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico14() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico14"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico15() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico15"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico16() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico16"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico17() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico17"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico18() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico18"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico19() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico19"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico20() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico20"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico21() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico21"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico22() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico22"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico23() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ico23"), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
