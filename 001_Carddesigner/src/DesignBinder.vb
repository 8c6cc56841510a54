''' <summary>
''' Lets the BinaryFormatter that reads a card design build only what a saved design holds: the
''' DataTable and the Version that its serialized form carries. Any other type in the file is
''' refused, so opening a design received from someone else cannot make other objects.
''' </summary>
Friend Class DesignBinder
    Inherits System.Runtime.Serialization.SerializationBinder

    Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
        Select Case typeName
            Case GetType(DataTable).FullName
                Return GetType(DataTable)
            Case GetType(Version).FullName
                Return GetType(Version)
        End Select
        Throw New System.Runtime.Serialization.SerializationException("A card design does not hold " & typeName & ".")
    End Function
End Class
