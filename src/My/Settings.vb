' Stands in for a member of Mono's settings classes that fails here: a collection setting still at its
' default value is saved empty even after items are added to it, where .NET saves the items.
Namespace My

    Partial Friend NotInheritable Class MySettings

        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            ' Setting the collection again marks it as changed, so its items are saved.
            Me.comboBoxCollection = Me.comboBoxCollection
        End Sub
    End Class
End Namespace
