Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("RDR2Tweaks.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property donateforgu150i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("donateforgu150i"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rdr2wordbtg300() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rdr2wordbtg300"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
