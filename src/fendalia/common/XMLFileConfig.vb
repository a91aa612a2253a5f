' The settings file reader/writer that CFGManager calls. The file holds one <add key="..." value="..."/> per setting.
Imports System.IO

Namespace fendalia.common
    ''' <summary>
    ''' Key/value settings kept in one XML file:
    ''' &lt;settings&gt;&lt;add key="pathPDF" value="PDF/" /&gt;...&lt;/settings&gt;.
    ''' Keys are matched without regard to case, so "lblOrdine" and "LblOrdine" are the same
    ''' setting.
    ''' </summary>
    Public Class XMLFileConfig

        Private ReadOnly mPath As String
        Private ReadOnly mDoc As XDocument

        ''' <summary>Opens the file; a file that does not exist yet starts as an empty list.</summary>
        Public Sub New(ByVal path As String)
            mPath = path
            If File.Exists(path) Then
                mDoc = XDocument.Load(path, LoadOptions.None)
            Else
                mDoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), New XElement("settings"))
            End If
        End Sub

        Private Function trovaChiave(ByVal key As String) As XElement
            Return mDoc.Root.Elements("add").FirstOrDefault(Function(e) String.Equals(CStr(e.Attribute("key")), key, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>
        ''' Returns the stored text of key, or defaultValue when the key is not in the file.
        ''' </summary>
        Public Function GetSettingDefault(ByVal key As String, ByVal defaultValue As String) As String
            Dim el As XElement = trovaChiave(key)
            If el Is Nothing OrElse el.Attribute("value") Is Nothing Then
                Return defaultValue
            End If
            Return el.Attribute("value").Value
        End Function

        ''' <summary>
        ''' Creates or updates key with the text of value (Booleans as "True"/"False", numbers as
        ''' digits, Nothing as "") and saves the file at once.
        ''' </summary>
        Public Sub SetSetting(ByVal key As String, ByVal value As Object)
            Dim testo As String = If(value Is Nothing, "", Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
            Dim el As XElement = trovaChiave(key)
            If el Is Nothing Then
                mDoc.Root.Add(New XElement("add", New XAttribute("key", key), New XAttribute("value", testo)))
            Else
                el.SetAttributeValue("value", testo)
            End If
            mDoc.Save(mPath)
        End Sub
    End Class
End Namespace
