''' <summary>
''' After the user confirms, deletes a model's MODELE_DETAIL rows and then its MODELE row, detail
''' first. Returns False only when the user answers No.
''' </summary>
Friend Module ModModele

    Public Function MODELE_Supprimer(ByVal MODELE_ID As Integer) As Boolean
        If MsgBox("Etes-vous sûr de vouloir supprimer ce modèle ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

        Dim DB As ClsDatabase
        DB = New ClsDatabase("")

        DB.SQL = "DELETE * FROM MODELE_DETAIL WHERE MODELE_ID=" & MODELE_ID
        DB.Execute()

        DB.SQL = "DELETE * FROM MODELE WHERE MODELE_ID=" & MODELE_ID
        DB.Execute()

        DB.Dispose()
        DB = Nothing

        Return True
    End Function

End Module
