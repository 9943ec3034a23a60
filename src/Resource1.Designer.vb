'------------------------------------------------------------------------------
' Strongly typed access to Resource1.resx. The three status pictures share one blank
' placeholder image (Resources/blank.png); the original art is missing.
'------------------------------------------------------------------------------

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module Resource1

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DraleVia.Resource1", GetType(Resource1).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property results_green() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("results_green"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property results_white() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("results_white"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property results_yellow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("results_yellow"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
