''' <summary>
''' The menu images of both windows. The original art is missing: each name is the same blank
''' placeholder image (Resources/blank.png).
''' </summary>
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("RGM.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property add() As Global.System.Drawing.Bitmap
            Get
                Return Image("add")
            End Get
        End Property

        Friend ReadOnly Property book_bookmark_icon() As Global.System.Drawing.Bitmap
            Get
                Return Image("book_bookmark_icon")
            End Get
        End Property

        Friend ReadOnly Property Clear_list() As Global.System.Drawing.Bitmap
            Get
                Return Image("Clear_list")
            End Get
        End Property

        Friend ReadOnly Property close_app_64_3() As Global.System.Drawing.Bitmap
            Get
                Return Image("close_app_64_3")
            End Get
        End Property

        Friend ReadOnly Property cnl_128() As Global.System.Drawing.Bitmap
            Get
                Return Image("cnl_128")
            End Get
        End Property

        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return Image("delete")
            End Get
        End Property

        Friend ReadOnly Property export1() As Global.System.Drawing.Bitmap
            Get
                Return Image("export1")
            End Get
        End Property

        Friend ReadOnly Property export_form() As Global.System.Drawing.Bitmap
            Get
                Return Image("export_form")
            End Get
        End Property

        Friend ReadOnly Property format_number() As Global.System.Drawing.Bitmap
            Get
                Return Image("format_number")
            End Get
        End Property

        Friend ReadOnly Property help() As Global.System.Drawing.Bitmap
            Get
                Return Image("help")
            End Get
        End Property

        Friend ReadOnly Property import1() As Global.System.Drawing.Bitmap
            Get
                Return Image("import1")
            End Get
        End Property

        Friend ReadOnly Property import_form() As Global.System.Drawing.Bitmap
            Get
                Return Image("import_form")
            End Get
        End Property

        Friend ReadOnly Property random_symbol() As Global.System.Drawing.Bitmap
            Get
                Return Image("random_symbol")
            End Get
        End Property

        Friend ReadOnly Property search() As Global.System.Drawing.Bitmap
            Get
                Return Image("search")
            End Get
        End Property

        Friend ReadOnly Property _select() As Global.System.Drawing.Bitmap
            Get
                Return Image("_select")
            End Get
        End Property

        Friend ReadOnly Property setting_64_symbol() As Global.System.Drawing.Bitmap
            Get
                Return Image("setting_64_symbol")
            End Get
        End Property

        Friend ReadOnly Property thunder() As Global.System.Drawing.Bitmap
            Get
                Return Image("thunder")
            End Get
        End Property

        Friend ReadOnly Property thunder_brown() As Global.System.Drawing.Bitmap
            Get
                Return Image("thunder_brown")
            End Get
        End Property

        Friend ReadOnly Property Untitled() As Global.System.Drawing.Bitmap
            Get
                Return Image("Untitled")
            End Get
        End Property
    End Module
End Namespace
