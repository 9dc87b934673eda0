''' <summary>
''' Reads and writes fixture files as XML.
''' </summary>
Public Class FileIO
    Private Shared ReadOnly Serializer As New XmlSerializer(GetType(clsFixture))

    ''' <summary>
    ''' Returns Nothing when the file cannot be read as a fixture.
    ''' </summary>
    Public Shared Function ImportFixture(ByVal Datei As FileInfo) As clsFixture
        Try
            Using S As FileStream = Datei.OpenRead()
                Return CType(Serializer.Deserialize(S), clsFixture)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Sub ExportFixture(ByVal Datei As FileInfo, ByVal Fixture As clsFixture)
        Using S As FileStream = Datei.Create()
            Serializer.Serialize(S, Fixture)
        End Using
    End Sub
End Class
