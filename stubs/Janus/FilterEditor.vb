' Stand-in for the Janus WinForms controls (Janus.Windows.FilterEditor), written for this project:
' only the types and members the project's files use. It builds one condition on the source
' grid (column, operator, value) and has the grid show only the rows meeting it.
Imports Janus.Windows.Common
Imports Janus.Windows.GridEX

Namespace Janus.Windows.FilterEditor

    Public Class FilterEditor
        Inherits UserControl

        Private ReadOnly _column As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly _operator As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly _value As New TextBox
        Private ReadOnly _apply As New Button With {.Text = "Applica"}
        Private ReadOnly _clear As New Button With {.Text = "Rimuovi"}
        Private _autoApply As Boolean

        Private Shared ReadOnly Operators As String() = {"=", "<>", "contiene", "inizia con", ">", "<"}

        Public Sub New()
            _column.SetBounds(6, 8, 160, 21)
            _operator.SetBounds(172, 8, 90, 21)
            _value.SetBounds(268, 8, 200, 21)
            _apply.SetBounds(474, 7, 75, 23)
            _clear.SetBounds(555, 7, 75, 23)
            _operator.Items.AddRange(Operators)
            _operator.SelectedIndex = 0
            Controls.AddRange(New Control() {_column, _operator, _value, _apply, _clear})
            AddHandler _column.DropDown, Sub() FillColumns()
            AddHandler _column.SelectedIndexChanged, Sub() If AutoApply Then Apply()
            AddHandler _operator.SelectedIndexChanged, Sub() If AutoApply Then Apply()
            AddHandler _value.TextChanged, Sub() If AutoApply Then Apply()
            AddHandler _apply.Click, Sub() Apply()
            AddHandler _clear.Click, Sub()
                                         _value.Text = ""
                                         Apply()
                                     End Sub
        End Sub

        Public Property SourceControl As GridEX.GridEX

        ''' <summary>True: the condition is applied at every change; False: with the Apply button.</summary>
        Public Property AutoApply As Boolean
            Get
                Return _autoApply
            End Get
            Set(value As Boolean)
                _autoApply = value
                _apply.Visible = Not value
            End Set
        End Property

        ''' <summary>
        ''' These five properties are only stored and change nothing in this stub. In the Janus
        ''' FilterEditor they set its inner panel's style, minimum size, scrolling and visual style.
        ''' </summary>
        Public Property InnerAreaStyle As UI.Dock.PanelInnerAreaStyle
        Public Property MinSize As Size
        Public Property ScrollMode As UI.Dock.ScrollMode
        Public Property ScrollStep As Integer
        Public Property VisualStyleManager As VisualStyleManager

        ' The grid's columns change with its data (RetrieveStructure), so they are read on opening.
        Private Sub FillColumns()
            If SourceControl Is Nothing Then Return
            Dim chosen = TryCast(_column.SelectedItem, ColumnChoice)
            _column.Items.Clear()
            For Each c In SourceControl.VisibleColumns
                _column.Items.Add(New ColumnChoice With {.Column = c})
                If chosen IsNot Nothing AndAlso chosen.Column Is c Then _column.SelectedIndex = _column.Items.Count - 1
            Next
        End Sub

        Private Sub Apply()
            If SourceControl Is Nothing Then Return
            Dim chosen = TryCast(_column.SelectedItem, ColumnChoice)
            If chosen Is Nothing OrElse _value.Text = "" Then
                SourceControl.SetEditorFilter(Nothing)
            Else
                SourceControl.SetEditorFilter(New GridEXFilterCondition(chosen.Column, CType(_operator.SelectedIndex, ConditionOperator), _value.Text))
            End If
        End Sub

        Private Class ColumnChoice
            Public Column As GridEXColumn
            Public Overrides Function ToString() As String
                Return If(Column.Caption, Column.Key)
            End Function
        End Class
    End Class

End Namespace
