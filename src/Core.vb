' Loads assemblies the runtime cannot find from resources embedded in the executing assembly.
' EnsureInitialized subscribes the handler once per process, guarded by a flag. The handler then
' maps the requested name to a resource name, copies that resource fully into a byte array and
' loads it.
Imports System.IO
Imports System.Reflection

Public Module Core
    Private _initialized As Boolean

    Public Sub EnsureInitialized()
        If Not _initialized Then
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf AssemblyResolve
            _initialized = True
        End If
    End Sub

    Private Function AssemblyResolve(ByVal sender As Object, ByVal e As ResolveEventArgs) As Assembly
        Dim name As String = String.Format("Writer.{0}.dll", e.Name.Split(","c)(0))

        Using stream As Stream = Assembly.GetExecutingAssembly().GetManifestResourceStream(name)
            If stream IsNot Nothing Then
                Return Assembly.Load(ToBytes(stream))
            Else
                ' Nothing tells the runtime that this handler could not supply the assembly.
                Return Nothing
            End If
        End Using
    End Function

    Private Function ToBytes(ByVal instance As Stream) As Byte()
        ' A non-seekable stream starts with zero capacity, and the MemoryStream grows as data is
        ' written.
        Dim length As Int32 = If(instance.CanSeek, Convert.ToInt32(instance.Length), 0)

        Using result As New MemoryStream(length)
            Dim count As Int32
            Dim buffer As Byte() = New Byte(4096) {}

            Do
                count = instance.Read(buffer, 0, buffer.Length)
                result.Write(buffer, 0, count)
            Loop While count > 0

            Return result.ToArray()
        End Using
    End Function
End Module
