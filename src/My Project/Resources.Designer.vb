Namespace My.Resources
    ''' <summary>
    ''' The images of the forms, read from Resources.resx. The art is missing: each is a blank
    ''' placeholder.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BRAID_BPM.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Button_Blue_120x31() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Blue_120x31"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_Grey_Light_120x31() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Grey_Light_120x31"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EAMS_Bottom_Journey() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EAMS_Bottom_Journey"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tubular_Black_1Rs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tubular_Black_1Rs"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tubular_Black_3Rs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tubular_Black_3Rs"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VALBEVEX_Bottom_Journey() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VALBEVEX_Bottom_Journey"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_Add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_Add"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_Authentication() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_Authentication"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_Delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_Delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_Exit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_Exit"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_File_Import() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_File_Import"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_Help() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_Help"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_Monitor() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_Monitor"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_OpenFile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_OpenFile"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_Save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_Save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ctx_information() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ctx_information"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
