Imports System.Runtime.Serialization
Imports System.Reflection

''' <summary>
''' Binds this program's own types to the running assembly, whatever version wrote the bundle,
''' and other types as named.
''' </summary>
Public Class VersionConverter
    Inherits SerializationBinder

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim asmThis As Assembly = Assembly.GetExecutingAssembly()
        If New AssemblyName(assemblyName).Name = asmThis.GetName().Name Then
            Return asmThis.GetType(typeName)
        End If
        Return Type.GetType(typeName & ", " & assemblyName)
    End Function
End Class
