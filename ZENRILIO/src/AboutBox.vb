Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About")

        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelSWVersion.Text = String.Format("Software Version: {0}", My.Application.Info.Version.ToString)
        ' When connected, a firmware or serial value of zero or below skips that label's
        ' assignment, so the label keeps the text it already had.
        If Flag_AWGConnected Then
            Me.LabelModelNumber.Text = "Model Name: " + DeviceModelName
            If FirmwareVersion > 0 Then
                ' The firmware number gets one decimal place, so a value of 2 reads "Firmware
                ' Version: 2.0".
                Me.LabelFWVersion.Text = "Firmware Version: " + Format(FirmwareVersion, "0.0")
            End If
            If DeviceSerialNumber > 0 Then
                Me.LabelSerialNumber.Text = "Serial Number: " + Format(DeviceSerialNumber, "")
            End If
        Else
            Me.LabelModelNumber.Text = "Model Name: (unknown)"
            Me.LabelFWVersion.Text = "Firmware Version: (unknown)"
            Me.LabelSerialNumber.Text = "Serial Number: (unknown)"
        End If
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
