''' <summary>
''' Pairs an ID with a label, both set only in the constructor and exposed read-only; combo boxes
''' hold these items and callers read ID from SelectedItem.
''' </summary>
Public Class ClsItem

    Private pID As String
    Private pLibelle As String

    Sub New(ID As String, Libelle As String)

        pID = ID
        pLibelle = Libelle

    End Sub

    Public ReadOnly Property ID() As String
        Get
            Return pID
        End Get
    End Property

    Public ReadOnly Property Libelle() As String
        Get
            Return pLibelle
        End Get
    End Property

End Class
