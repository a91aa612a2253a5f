' Stand-in for the Janus WinForms controls (Janus.Windows.Common), written for this project:
' only the types and members the project's files use. Visual styles and colour schemes are
' cosmetic here and kept as plain settable properties.
Imports System.ComponentModel

Namespace Janus.Windows.Common

    Public Enum VisualStyle
        Office2003
        Office2007
    End Enum

    Public Enum Office2007ColorScheme
        Black
    End Enum

    ''' <summary>Text colour/alpha settings of a styled element (cosmetic).</summary>
    Public Class FormatStyle
        Public Property ForeColor As Color = Color.Empty
        Public Property Alpha As Integer = 255
    End Class

    Public Class JanusColorScheme
        Public Property Name As String = "Scheme0"
        Public Property HighlightTextColor As Color
        Public Property Office2007ColorScheme As Office2007ColorScheme
        Public Property Office2007CustomColor As Color
        Public Property VisualStyle As VisualStyle
        Public Property WindowColor As Color
    End Class

    ''' <summary>Holds the colour schemes and the controls registered with it (cosmetic).</summary>
    Public Class VisualStyleManager
        Inherits Component

        Private ReadOnly _controls As New List(Of Control)

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property ColorSchemes As New List(Of JanusColorScheme)
        Public Property DefaultColorScheme As String

        ''' <summary>Registers a control (and, when asked, its children) for styling.</summary>
        Public Sub AddControl(control As Control, addChildren As Boolean)
            If control Is Nothing OrElse _controls.Contains(control) Then Return
            _controls.Add(control)
        End Sub
    End Class

End Namespace

Namespace Janus.Windows.Common.Layouts

    ''' <summary>A named object kept with a layout (e.g. an item's image), set by the designer.</summary>
    Public Class JanusLayoutReference
        Public Sub New(path As String)
            Me.Path = path
        End Sub
        Public ReadOnly Property Path As String
        Public Property Instance As Object
    End Class

End Namespace
