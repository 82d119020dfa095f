' Drives a conversion from the classic main window. It loads the source into Converter, starts or
' aborts a run with the Convert button, and polls Converter on a timer to grow a progress bar and
' lock the settings while a run is under way. The state of the controls is re-derived from
' Converter.IsConverting rather than kept in the form.
Imports System.IO

Namespace GUI.Classic
Public Class MainForm

    Private fltExtImg As String

    Private Sub chkMerge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMerge.CheckedChanged
        If chkMerge.Checked Then
            numMerge.Enabled = True
        Else
            numMerge.Enabled = False
        End If
    End Sub

    Private Sub setProgressVisibility()
        prgConverting.Visible = ImageTyper.Conversion.Converter.IsConverting
        setButtonVisibility()

        If ImageTyper.Conversion.Converter.IsConverting Then
            prgConverting.Location = New Point(3, panMain.Bottom + 3)
            ' The bar starts at x 3 and grows with progress, capped before the preview panel:
            ' panMain 400 wide at progress 0.5 gives a width of 203.
            prgConverting.Size = New Size(Math.Min(panPreview.Left - 3, prgConverting.Location.X + CInt(panMain.Width * ImageTyper.Conversion.Converter.Progress)), Me.btnConvert.Bottom - prgConverting.Location.Y)

            ' The timer calls back into this method, so it keeps polling only while a run is under
            ' way.
            tmrThreads.Enabled = True
        Else
            tmrThreads.Enabled = False
        End If
    End Sub

    Private Sub setButtonVisibility()
        Dim converting As Boolean = ImageTyper.Conversion.Converter.IsConverting
        ' Stays enabled in both states because the same button starts and aborts a run.
        btnConvert.Enabled = True
        panMerge.Enabled = Not converting

        cmbMethods.Enabled = Not converting
        chkMerge.Enabled = Not converting
        lblThreads.Enabled = Not converting
        cmbThreads.Enabled = Not converting
        panPreview.Enabled = Not converting
        panResult.Enabled = Not converting

        mnuFile.Enabled = Not converting

        If converting Then btnConvert.Text = "Abort" Else btnConvert.Text = "Start"
        btnConvert.Select()
    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        If ImageTyper.Conversion.Converter.IsConverting Then
            ImageTyper.Conversion.Converter.Abort()

            setProgressVisibility()
            Exit Sub
        End If

        Dim thCount As Integer
        ' Text that is not a number leaves 0, which becomes one thread.
        Integer.TryParse(cmbThreads.Text, thCount)
        If thCount < 1 Then thCount = 1

        ImageTyper.Conversion.Converter.Run(thCount)
        setProgressVisibility()
    End Sub

    Private Sub dlgOpenImage_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpenImage.FileOk
        Try
            pic.Image = System.Drawing.Bitmap.FromStream(Me.dlgOpenImage.OpenFile())

            ' Converter refuses a new source during a run; that error, like a bad file, ends in
            ' the message box below.
            ImageTyper.Conversion.Converter.Source = pic.Image
            fltExtImg = My.Computer.FileSystem.GetFileInfo(dlgOpenImage.FileName).Extension
            chkMerge.Text = "Pixel size"
            numMerge.DecimalPlaces = 0
            ' Resets the merge control to whole values from 1 to 16, starting at 1 and disabled
            ' until the box is ticked.
            numMerge.Maximum = 16
            numMerge.Minimum = 1
            numMerge.Increment = 1
            numMerge.Value = numMerge.Minimum
            numMerge.Enabled = False
            chkMerge.Checked = False
        Catch x As Exception
            MessageBox.Show("Source file could not be opened!", "Error - ImageTyper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub dlgSaveConversion_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgSaveConversion.FileOk
        If MsgBox("Save result?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "Save - ImageTyper") = MsgBoxResult.Ok Then

            Select Case sender.FilterIndex
                Case 1, -1
                Case 2
                Case Else
            End Select
        End If
    End Sub

    Private Sub tmrThreads_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrThreads.Tick
        setProgressVisibility()
    End Sub
End Class
End Namespace
