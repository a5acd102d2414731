Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ManagerPanel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Cancel_40px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_40px"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
