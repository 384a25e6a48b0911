Imports System.IO
Imports System.Xml.Serialization

Namespace TIC
    ''' <summary>
    ''' Base class for settings saved as XML. Derived types are serialized as their runtime type, so
    ''' they need public members and a parameterless constructor.
    ''' </summary>
    Public Class SerializableData

        ''' <summary>
        ''' XmlSerializer needs this parameterless constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function save(ByVal filename As String) As Object
            ' first write out a temp copy of the data
            ' this is in case we kill the power during the write.
            ' a complete file will therefore always exist from one or the other

            Dim tempFilename As String = filename + ".temp"

            Dim fileInfo As New FileInfo(tempFilename)
            ' Removes any temp file left by an earlier interrupted save.
            If fileInfo.Exists Then
                fileInfo.Delete()
            End If

            Dim writer As New FileStream(tempFilename, FileMode.Create)

            Try
                save(CType(writer, Stream))
            Finally
                writer.Close()
            End Try

            ' then overwrite the permenant version

            fileInfo.CopyTo(filename, True)
            ' Runs only after the copy returns, so the complete temp file remains until the target
            ' is written.
            fileInfo.Delete()

            ' Always returns Nothing.
            Return Nothing

        End Function

        ''' <summary>
        ''' Returns Nothing when the file does not exist. newType must match the type that saved the
        ''' file.
        ''' </summary>
        Public Shared Function load(ByVal filename As String, ByVal newType As Type) As Object
            Dim fileInfo As New FileInfo(filename)
            If Not fileInfo.Exists Then
                Return Nothing
            End If

            Dim obj As Object
            Try
                Using reader As New FileStream(filename, FileMode.Open)
                    obj = load(CType(reader, Stream), newType)
                End Using
            Catch ex As InvalidOperationException When File.Exists(filename + ".temp")
                ' The target may be incomplete if a save stopped during the copy; use the temp copy.
                Using tempReader As New FileStream(filename + ".temp", FileMode.Open)
                    obj = load(CType(tempReader, Stream), newType)
                End Using
            End Try
            Return obj
        End Function

        Private Function save(ByVal stream As Stream) As Object
            ' Uses the runtime type so that derived-class members are written.
            Dim serializer As New XmlSerializer(Me.GetType())
            serializer.Serialize(stream, Me)
            Return Nothing
        End Function

        Private Shared Function load(ByVal stream As Stream, ByVal newType As Type) As Object
            Dim serializer As New XmlSerializer(newType)
            Dim sessionData As Object = serializer.Deserialize(stream)
            Return sessionData
        End Function
    End Class
End Namespace
