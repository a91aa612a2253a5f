' Stand-in for Microsoft.Security.Application.Encoder (the AntiXSS library, not served by any
' registry here), written for this project: only XmlEncode, which PrintManager.6.vb calls.
Imports System.Text

Namespace Microsoft.Security.Application

    Public NotInheritable Class Encoder

        ''' <summary>Returns input with the XML-special characters (&lt; &gt; &amp; " ') written as entity
        ''' references and the control characters as numeric character references (&amp;#N;).
        ''' Nothing gives Nothing.</summary>
        Public Shared Function XmlEncode(ByVal input As String) As String
            If input Is Nothing Then Return Nothing
            Dim sb As New StringBuilder(input.Length)
            For Each c As Char In input
                Select Case c
                    Case "<"c : sb.Append("&lt;")
                    Case ">"c : sb.Append("&gt;")
                    Case "&"c : sb.Append("&amp;")
                    Case """"c : sb.Append("&quot;")
                    Case "'"c : sb.Append("&apos;")
                    Case Else
                        If Char.IsControl(c) Then
                            sb.Append("&#").Append(AscW(c)).Append(";"c)
                        Else
                            sb.Append(c)
                        End If
                End Select
            Next
            Return sb.ToString()
        End Function

    End Class

End Namespace
