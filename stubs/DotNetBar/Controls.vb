' Stand-in for the DevComponents DotNetBar control library, which no registry here serves: plain
' WinForms controls with only the members the plug-ins call. Styling properties are kept and change
' nothing.
Imports System.ComponentModel

Public Enum eCornerType
    Square
End Enum

Public Enum eDotNetBarStyle
    StyleManagerControlled
    Office2010
End Enum

Public Enum eButtonColor
    Blue
    OrangeWithBackground
End Enum

Public Enum eStyle
    Office2010Black
End Enum

Public Class ElementStyle
    Public Property [Class] As String
    Public Property CornerType As eCornerType
End Class

Public Class ButtonX
    Inherits Button

    ''' <summary>Draws its own face: Mono's Button leaves out a text taller than its inner area.</summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ControlPaint.DrawButton(e.Graphics, ClientRectangle, If(Enabled, ButtonState.Normal, ButtonState.Inactive))
        Using format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Using brush As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                e.Graphics.DrawString(Text, Font, brush, ClientRectangle, format)
            End Using
        End Using
    End Sub

    Public Property ColorTable As eButtonColor
    Public Property Style As eDotNetBarStyle
    Public Property ImageTextSpacing As Integer
End Class

Namespace Controls
    Public Class CheckBoxX
        Inherits CheckBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property CheckValue As Object
        Public Property FocusCuesEnabled As Boolean
        Public Property Style As eDotNetBarStyle
    End Class
End Namespace

Public Class StyleManager
    Inherits Component

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property ManagerColorTint As Color
    Public Property ManagerStyle As eStyle
End Class

Public Class MessageBoxEx
    Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function
End Class
