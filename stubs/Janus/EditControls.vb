' Stand-in for the Janus WinForms controls (Janus.Windows.EditControls), written for this project:
' only the types and members the project's files use. Each control is the WinForms control it
' resembles; visual-style settings are plain settable properties.
Imports System.ComponentModel
Imports Janus.Windows.Common

Namespace Janus.Windows.EditControls

    Public Enum ImageVerticalAlignment
        Far
    End Enum

    Public Class UIButton
        Inherits Button

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public Property ImageVerticalAlignment As ImageVerticalAlignment
        Public Property VisualStyleManager As VisualStyleManager
    End Class

    Public Class UICheckBox
        Inherits CheckBox
        Public Property VisualStyleManager As VisualStyleManager
    End Class

    Public Class UIRadioButton
        Inherits RadioButton
    End Class

    Public Class UIGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property VisualStyle As UI.Dock.PanelVisualStyle
        Public Property VisualStyleManager As VisualStyleManager

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>An item of a UIComboBox: the Text shown and the Value it stands for.</summary>
    Public Class UIComboBoxItem
        Public Sub New()
        End Sub

        Public Sub New(text As String, value As Object)
            Me.Text = text
            Me.Value = value
        End Sub

        Public Property Text As String = ""
        Public Property Value As Object
        Public Property IsSeparator As Boolean
        Public ReadOnly Property FormatStyle As New FormatStyle

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>The items of a UIComboBox; anything added that is not a UIComboBoxItem becomes one.</summary>
    Public Class UIComboBoxItemCollection
        Implements IEnumerable

        Private ReadOnly _combo As UIComboBox

        Friend Sub New(combo As UIComboBox)
            _combo = combo
        End Sub

        Public Function Add(item As Object) As Integer
            Dim ci = TryCast(item, UIComboBoxItem)
            If ci Is Nothing Then ci = New UIComboBoxItem(Convert.ToString(item), item)
            Return _combo.BaseItems.Add(ci)
        End Function

        Public Sub AddRange(items As UIComboBoxItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _combo.BaseItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return _combo.BaseItems(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _combo.BaseItems.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' A drop-down list. With a DataSource it works as ComboBox (DisplayMember/ValueMember);
    ''' otherwise its items are UIComboBoxItem and SelectedValue is the selected item's Value.
    ''' </summary>
    Public Class UIComboBox
        Inherits ComboBox

        Public Sub New()
            Items = New UIComboBoxItemCollection(Me)
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        Public Shadows ReadOnly Property Items As UIComboBoxItemCollection
        Public Property VisualStyleManager As VisualStyleManager

        Friend ReadOnly Property BaseItems As ComboBox.ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Public Shadows Property SelectedValue As Object
            Get
                If DataSource IsNot Nothing Then Return MyBase.SelectedValue
                Dim item = TryCast(SelectedItem, UIComboBoxItem)
                Return If(item Is Nothing, Nothing, item.Value)
            End Get
            Set(value As Object)
                If DataSource IsNot Nothing Then
                    MyBase.SelectedValue = value
                    Return
                End If
                For i = 0 To MyBase.Items.Count - 1
                    Dim item = TryCast(MyBase.Items(i), UIComboBoxItem)
                    If item IsNot Nothing AndAlso SameValue(item.Value, value) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
                SelectedIndex = -1
            End Set
        End Property

        ' Values match when equal, or when both are numbers (or enum values) of the same size.
        Private Shared Function SameValue(a As Object, b As Object) As Boolean
            If Object.Equals(a, b) Then Return True
            If a Is Nothing OrElse b Is Nothing Then Return False
            Dim da, db As Decimal
            Return Decimal.TryParse(Convert.ToString(If(TypeOf a Is [Enum], Convert.ToInt64(a), a)), da) AndAlso
                   Decimal.TryParse(Convert.ToString(If(TypeOf b Is [Enum], Convert.ToInt64(b), b)), db) AndAlso da = db
        End Function
    End Class

End Namespace
