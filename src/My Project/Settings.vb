Imports System.Drawing.Printing

Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono leaves PrinterSettings.Duplex at 0, which is no Duplex value, and the XML serializer
        ' then refuses to save SavedPrinterSettings and SavedPageSettings.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each printer As PrinterSettings In {SavedPrinterSettings, SavedPageSettings?.PrinterSettings}
                If printer IsNot Nothing AndAlso Not [Enum].IsDefined(GetType(Duplex), printer.Duplex) Then
                    printer.Duplex = Duplex.Default
                End If
            Next
        End Sub
    End Class
End Namespace
