Partial Class DiagramParts

    ''' <summary>Removes the tile's connections, so that they can be set anew.</summary>
    Public Sub ClearConnection()
        m_connectCollection.Clear()
    End Sub

End Class
