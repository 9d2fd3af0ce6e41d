'------------------------------------------------------------------------------
' Strongly typed access to resIcons.resx, the toolbar art.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class resIcons

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PelraDor.resIcons", GetType(resIcons).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property Images_Large_LogFile() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Images_Large_LogFile"), System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
