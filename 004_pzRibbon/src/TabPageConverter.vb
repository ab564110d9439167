' Lets the Windows Forms designer serialize a jcTabPage as a call to its parameterless
' constructor, answering InstanceDescriptor requests itself and passing every other conversion to
' TypeConverter.
Imports System.ComponentModel
Imports System.ComponentModel.Design.Serialization
Imports System.Globalization
Imports System.Reflection

Friend NotInheritable Class TabPageConverter
    Inherits TypeConverter

    Public Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destinationType As Type) As Boolean

        If destinationType Is GetType(InstanceDescriptor) Then
            Return True
        End If

        Return MyBase.CanConvertTo(context, destinationType)

    End Function

    Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object

        If destinationType Is GetType(InstanceDescriptor) Then
            Dim ctor As ConstructorInfo = GetType(Global.pzRibbon.jcTabPage).GetConstructor(Type.EmptyTypes)
            ' The value being converted is not used, and False marks the descriptor incomplete, so
            ' the serializer still writes the page's property values after the constructor call.
            Return New InstanceDescriptor(ctor, Nothing, False)
        End If

        Return MyBase.ConvertTo(context, culture, value, destinationType)

    End Function

End Class
