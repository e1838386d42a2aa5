Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The program's own resources (Resources.resx): the window's images and the installed copy's .exe.config.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ci_sign_cloud_config.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property server_cloud() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("server_cloud"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clients() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clients"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cloud_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cloud_edit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flag_united_kingdom() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("flag_united_kingdom"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flag_germany() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("flag_germany"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_earth() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help_earth"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cloud_ok() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cloud_ok"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cloud_network() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cloud_network"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cloud_download() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cloud_download"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ci_sign_cloud_config_exe() As String
            Get
                Return ResourceManager.GetString("ci_sign_cloud_config_exe")
            End Get
        End Property
    End Module
End Namespace
