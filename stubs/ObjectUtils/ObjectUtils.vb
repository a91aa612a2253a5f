' Stand-in for Dotnet.Commons.Reflection.ObjectUtils (an outside library no registry serves),
' written for this project: only the members the project calls, done with plain reflection.
Imports System.Reflection

Namespace Dotnet.Commons.Reflection

    Public NotInheritable Class ObjectUtils

        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase

        ''' <summary>Copies every readable property of src to the writable property of the same name on dst,
        ''' converting the value when the two property types differ. Properties dst lacks are skipped.</summary>
        Public Shared Sub CopyProperties(ByVal src As Object, ByVal dst As Object)
            For Each p As PropertyInfo In src.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If Not p.CanRead OrElse p.GetIndexParameters().Length > 0 Then Continue For
                Dim d As PropertyInfo = dst.GetType().GetProperty(p.Name, BindingFlags.Public Or BindingFlags.Instance)
                If d Is Nothing OrElse Not d.CanWrite OrElse d.GetIndexParameters().Length > 0 Then Continue For
                d.SetValue(dst, ConvertTo(p.GetValue(src, Nothing), d.PropertyType), Nothing)
            Next
        End Sub

        ''' <summary>The value of the public property named name (case-insensitive) of obj.</summary>
        Public Shared Function GetProperty(ByVal obj As Object, ByVal name As String) As Object
            Return Find(obj, name).GetValue(obj, Nothing)
        End Function

        ''' <summary>Sets the public property named name (case-insensitive) of obj, converting value to its type.</summary>
        Public Shared Sub SetProperty(ByVal obj As Object, ByVal name As String, ByVal value As Object)
            Dim p As PropertyInfo = Find(obj, name)
            p.SetValue(obj, ConvertTo(value, p.PropertyType), Nothing)
        End Sub

        Private Shared Function Find(ByVal obj As Object, ByVal name As String) As PropertyInfo
            Dim p As PropertyInfo = obj.GetType().GetProperty(name, Flags)
            If p Is Nothing Then Throw New ArgumentException(String.Format("{0} has no property {1}.", obj.GetType().FullName, name), "name")
            Return p
        End Function

        Private Shared Function ConvertTo(ByVal value As Object, ByVal type As Type) As Object
            If value Is Nothing OrElse type.IsInstanceOfType(value) Then Return value
            Dim target As Type = If(Nullable.GetUnderlyingType(type), type)
            If target.IsEnum Then Return [Enum].Parse(target, value.ToString())
            Return Convert.ChangeType(value, target)
        End Function

    End Class

End Namespace
