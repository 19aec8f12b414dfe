Imports System.IO
Imports System.Reflection

Namespace Services

    ''' <summary>
    ''' Reads manifest resources once and hands out streams over the bytes it keeps.
    ''' </summary>
    Public Class EmbeddedResourceCache

        Private Shared ReadOnly m_Cache As New Dictionary(Of String, Byte())

        ''' <summary>
        ''' Returns the stream of the assembly's manifest resource whose name ends with Name.
        ''' </summary>
        Public Shared Function GetResourceToStream(ByVal Name As String, ByVal ResourceAssembly As [Assembly]) As Stream
            Dim Key As String = ResourceAssembly.FullName & "|" & Name
            SyncLock m_Cache
                If Not m_Cache.ContainsKey(Key) Then
                    Dim ResourceName As String = Array.Find(ResourceAssembly.GetManifestResourceNames(), Function(N) N.EndsWith(Name))
                    If ResourceName Is Nothing Then
                        Throw New FileNotFoundException("Resource not found: " & Name)
                    End If
                    Using Source As Stream = ResourceAssembly.GetManifestResourceStream(ResourceName)
                        Dim Buffer As New MemoryStream()
                        Source.CopyTo(Buffer)
                        m_Cache(Key) = Buffer.ToArray()
                    End Using
                End If
                Return New MemoryStream(m_Cache(Key), False)
            End SyncLock
        End Function

    End Class

End Namespace
