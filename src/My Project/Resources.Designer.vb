Namespace My.Resources

    ' My.Resources: the form's icon, from Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("QFMouseKeys.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property qfmousekeysicon48new() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("qfmousekeysicon48new"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
