' Stand-in for the Janus WinForms controls (Janus.Windows.GridEX.EditControls, .Export), written
' for this project: only the types and members the project's files use.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports Janus.Windows.Common

Namespace Janus.Windows.GridEX.EditControls

    Public Class EditBox
        Inherits TextBox
        Public Property VisualStyleManager As VisualStyleManager
    End Class

    ''' <summary>A text box for numbers: only digits, sign and separators can be typed.</summary>
    Public Class NumericEditBox
        Inherits TextBox

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
            Text = "0"
        End Sub

        Public Property ValueType As NumericEditValueType
        Public Property VisualStyleManager As VisualStyleManager

        ''' <summary>The number typed (0 when the text is no number).</summary>
        Public Property Value As Object
            Get
                Dim d As Decimal
                Return If(Decimal.TryParse(Text, d), d, 0D)
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim sep = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
               e.KeyChar <> "-"c AndAlso e.KeyChar.ToString() <> sep Then e.Handled = True
        End Sub
    End Class

    ''' <summary>A drop-down list bound through DisplayMember/ValueMember; the layout is kept.</summary>
    Public Class MultiColumnCombo
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        ''' <summary>
        ''' This stub only stores the layout and nothing reads it, so the drop-down shows only
        ''' DisplayMember as a plain ComboBox would, unlike the Janus control, which builds its
        ''' drop-down columns from this layout.
        ''' </summary>
        Public Property DesignTimeLayout As GridEXLayout

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Janus.Windows.GridEX.Export

    ''' <summary>
    ''' Writes the visible columns and rows of GridEX to a stream as an XML spreadsheet
    ''' (SpreadsheetML, opened by Excel and LibreOffice), one worksheet named SheetName.
    ''' </summary>
    Public Class GridEXExporter
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property GridEX As GridEX
        Public Property SheetName As String = "Sheet1"

        Public Sub Export(stream As Stream)
            If GridEX Is Nothing Then Throw New InvalidOperationException("GridEXExporter.GridEX is not set.")
            Const ns = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim cols = GridEX.VisibleColumns
            Using w = XmlWriter.Create(stream, New XmlWriterSettings With {.CloseOutput = False, .Indent = True})
                w.WriteStartDocument()
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ns)
                w.WriteAttributeString("xmlns", "ss", Nothing, ns)
                w.WriteStartElement("", "Worksheet", ns)
                w.WriteAttributeString("ss", "Name", ns, SheetName)
                w.WriteStartElement("", "Table", ns)
                WriteRow(w, ns, cols.Select(Function(c) CObj(If(c.Caption, c.Key))))
                For Each r In GridEX.GetRows()
                    Dim row = r
                    WriteRow(w, ns, cols.Select(Function(c) row.Cells(c.Key).Value))
                Next
                w.WriteEndDocument()
            End Using
        End Sub

        Private Shared Sub WriteRow(w As XmlWriter, ns As String, values As IEnumerable(Of Object))
            w.WriteStartElement("", "Row", ns)
            For Each v In values
                Dim number = TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
                             TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal
                w.WriteStartElement("", "Cell", ns)
                w.WriteStartElement("", "Data", ns)
                w.WriteAttributeString("ss", "Type", ns, If(number, "Number", "String"))
                w.WriteString(If(v Is Nothing OrElse IsDBNull(v), "", If(number, Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Convert.ToString(v))))
                w.WriteEndElement()
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Sub
    End Class

End Namespace
