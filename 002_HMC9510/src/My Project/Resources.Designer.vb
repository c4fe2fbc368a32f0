Option Strict On
Option Explicit On

Namespace My.Resources

    'NOTE: This file is auto-generated from Resources.resx; do not modify it directly.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("HMC9510.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property 开关_合() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_合"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_断() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_断"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LED亮() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LED亮"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ULight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ULight"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Green_Ulight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Green_Ulight"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BlackL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BlackL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ULightBlack() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ULightBlack"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
