' STAND-IN for the two My.Computer.FileSystem members the program calls: in Mono's VB run-time,
' FileSystem.DeleteFile goes to DeleteDirectory and throws for a file. Compiled into the program.
Option Compare Text

Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property FileSystem As New FICHEIROS

        Friend Class FICHEIROS

            Public Sub DeleteFile(ByVal FICHEIRO As String, ByVal MOSTRAR As Microsoft.VisualBasic.FileIO.UIOption, ByVal RECICLAR As Microsoft.VisualBasic.FileIO.RecycleOption)
                IO.File.Delete(FICHEIRO)
            End Sub

            Public Function GetFileInfo(ByVal FICHEIRO As String) As IO.FileInfo
                Return New IO.FileInfo(FICHEIRO)
            End Function

        End Class

    End Class

End Namespace
