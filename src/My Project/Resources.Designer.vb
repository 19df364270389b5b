Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  The program's resources. The art of the Find button (FindHS) is missing, so FindHS is a blank
    '''  16 x 16 placeholder image.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Friend ReadOnly Property FindHS() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(16, 16)
            End Get
        End Property
    End Module
End Namespace
