
Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Neo_Planner.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property C2020F3_200712_0338_2400_K87() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C2020F3_200712_0338_2400_K87"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uncertainty() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uncertainty"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
