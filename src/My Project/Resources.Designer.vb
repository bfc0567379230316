Namespace My.Resources

    ''' <summary>
    ''' The program's images, kept in My Project\Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Gold_MyMemory.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Obrázek(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property Gen_load_2() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("Gen_load_2")
            End Get
        End Property

        Friend ReadOnly Property Gen_ok_2() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("Gen_ok_2")
            End Get
        End Property

        Friend ReadOnly Property Gen_ko_2() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("Gen_ko_2")
            End Get
        End Property

        Friend ReadOnly Property _2_18_blue() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("2_18_blue")
            End Get
        End Property

        Friend ReadOnly Property _2_18_green() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("2_18_green")
            End Get
        End Property

        Friend ReadOnly Property _2_18_yellow() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("2_18_yellow")
            End Get
        End Property

        Friend ReadOnly Property _2_18_red() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("2_18_red")
            End Get
        End Property

        Friend ReadOnly Property _16_info() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("16_info")
            End Get
        End Property

        Friend ReadOnly Property _16_warring() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("16_warring")
            End Get
        End Property

        Friend ReadOnly Property _16_warring_big() As Global.System.Drawing.Bitmap
            Get
                Return Obrázek("16_warring_big")
            End Get
        End Property
    End Module
End Namespace
