' Main window: it feeds the source image, the chosen conversion methods, the merge size and the
' thread count to Converter, starts or aborts a run, and shows the result through Drawer and
' Writer. Progress is polled by a timer. Completion arrives through Converter's shared Finished
' event, which fires on a worker or starter thread and is moved back to the UI thread before any
' control changes. The guiWorking flag stops handlers that change their own controls from running
' again for those changes.
Imports ImageTyper.Conversion
Imports ImageTyper.Conversion.Methods
Imports ImageTyper.Export
Imports System.IO
Namespace GUI
Friend Class MainForm
    ''' <summary>
    ''' Set while a handler changes the method list or the merge control itself, so the events that
    ''' change raises return at once.
    ''' </summary>
    Private guiWorking As Boolean
    ''' <summary>
    ''' Mirrors the state set by setConversionStatus and decides which keyboard shortcuts work.
    ''' </summary>
    Private conversionInProgress As Boolean = False

    ''' <summary>Nastaví zdrojový obrázek</summary>
    ''' <param name="bmp">Bitmap se zdrojovým obrázkem</param>
    Private Sub setSourceImage(ByVal bmp As Bitmap)
        ' Converter gets its own copy, and it is set before the old picture is touched, so a
        ' refusal during a run leaves the display unchanged.
        Converter.Source = New Bitmap(bmp)
        ' Disposing the previous picture also frees its file.
        If picSource.Image IsNot Nothing Then picSource.Image.Dispose()
        picSource.Image = bmp
    End Sub

    ''' <summary>Nastaví zdrojový obrázek</summary>
    ''' <param name="file">Cesta ke zdrojovému obrázku</param>
    Private Sub setSourceImage(ByVal file As String)
        setSourceImage(Image.FromFile(file))
    End Sub

    ''' <summary>Zobrazí OpenFileDialog pro volbu umístění zdrojového souboru</summary>
    Private Sub browseSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseSource.Click, picSource.DoubleClick
        If sourceOpenDlg.ShowDialog() = DialogResult.OK Then
            setSourceImage(sourceOpenDlg.FileName)
            ' The save dialog's default name is the source path without its extension, so cat.jpg
            ' becomes cat; the export handlers then add png or txt.
            saveFileDlg.FileName = sourceOpenDlg.FileName.Substring(0, sourceOpenDlg.FileName.LastIndexOf("."))
        End If
    End Sub

    Private Sub picSource_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picSource.DragDrop
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' Only the first of several dropped files is used.
            setSourceImage(DirectCast(e.Data.GetData(DataFormats.FileDrop), String())(0))
        End If
    End Sub

    Private Sub picSource_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picSource.DragEnter
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' With the effect left at None the drop is refused and DragDrop never fires.
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub setStatus(ByVal msg As String)
        StatusLabel.Text = msg
    End Sub

#Region "Selected method"
    ''' <summary>Nastaví metodu pro konverzi - odstraní dříve vybranou metodu tohoto typu</summary>
    ''' <typeparam name="T">Typ metody</typeparam>
    Private Sub selectMethod(Of T)(ByVal method As T)
        ' AppliedConversions accepts only one method of each kind, so an earlier one of kind T is
        ' removed before the new one is added. Unchecking the old entry raises ItemCheck again,
        ' which guiWorking turns away.
        For Each sel In Converter.AppliedConversions
            If TypeOf sel Is T Then
                'Odstranit z konverze
                Converter.AppliedConversions.Remove(sel)

                'Odškrtnout v listu
                clstConversions.SetItemChecked(clstConversions.Items.IndexOf(sel), False)
                ' The list has just changed, so the loop must end here; stepping its enumerator
                ' again would throw.
                Exit For
            End If
        Next

        Converter.AppliedConversions.Add(method)
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check changes, so NewValue gives the coming state; the handler
    ''' acts on the selected item. A checked method that is neither a character nor a color method
    ''' is not added.
    ''' </summary>
    Private Sub clstConversions_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clstConversions.ItemCheck
        If guiWorking Then Return
        guiWorking = True
        Select Case True
            Case e.NewValue = CheckState.Unchecked
                Converter.AppliedConversions.Remove(clstConversions.SelectedItem)
            Case TypeOf clstConversions.SelectedItem Is ICharacterConversion
                selectMethod(Of ICharacterConversion)(CType(clstConversions.SelectedItem, ICharacterConversion))
            Case TypeOf clstConversions.SelectedItem Is IColorConversion
                selectMethod(Of IColorConversion)(CType(clstConversions.SelectedItem, IColorConversion))
        End Select
        guiWorking = False
    End Sub

    Private Sub clstConversions_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clstConversions.SelectedValueChanged
        ' Configure is enabled only for methods that have their own settings dialog.
        btnConfig.Enabled = TypeOf clstConversions.SelectedItem Is IConfigurable
    End Sub

    Private Sub configMethod(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        If TypeOf clstConversions.SelectedItem Is IConfigurable Then
            DirectCast(clstConversions.SelectedItem, IConfigurable).ShowCfgGUI()
        End If
    End Sub
#End Region

    Private Sub setConversionStatus(ByVal converting As Boolean)
        conversionInProgress = converting

        If converting Then
            ' The timer runs only during a run, feeding the progress bar.
            ProgressTimer.Start()
        Else
            ProgressTimer.Stop()
        End If

        TabControl.Enabled = Not converting
        MainMenu.Enabled = Not converting
        ' The same toolbar button starts and aborts, so its image and text follow the state.
        tsbConvert.Image = If(converting, My.Resources.control_stop_blue, My.Resources.control_play_blue)
        tsbConvert.Text = If(converting, "Abort", "Convert")
        Me.setStatus(If(converting, "Converting...", "Ready"))
        ProgressBar.Visible = converting
    End Sub

    Private Sub tsbConvert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbConvert.Click
        If Not Conversion.Converter.IsConverting Then
            Try
                ' The UI switches before Run so that any exception from Run, such as a missing
                ' source image, can switch it back in the Catch.
                setConversionStatus(True)
                Conversion.Converter.Run(CInt(nudThreads.Value))
            Catch ex As Exception
                MessageBox.Show("Conversion start failed: " + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                setConversionStatus(False)
            End Try
        Else
            ' Abort waits for the starter and every worker to end before the UI is reset.
            Conversion.Converter.Abort()
            setConversionStatus(False)
        End If
    End Sub

    Private Sub nudMerge_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMerge.ValueChanged
        If guiWorking Then Return
        guiWorking = True

        ' Snaps the typed value to a square in the direction it moved: with root 5 (25), typing 26
        ' gives root 5.1, raised to 6, so 36; typing 24 gives 4.9, lowered to 4, so 16.
        Dim countRootD As Double = Math.Pow(nudMerge.Value, 0.5)
        Dim countRootFloor As Integer = Math.Floor(countRootD)
        Dim countRootCeiling As Integer = Math.Ceiling(countRootD)

        If (Not countRootFloor = countRootCeiling) Then 'Menší než aktuální větší odmocnina => zvýšit na větší
            countRootD = If(Converter.MergeCountRoot < countRootD, countRootCeiling, countRootFloor)
            ' If the larger square exceeds the control's maximum, the root falls to the largest
            ' one whose square fits.
            If Math.Pow(countRootD, 2) > nudMerge.Maximum Then countRootD = Math.Floor(Math.Pow(nudMerge.Maximum, 0.5))
        End If

        Converter.MergeCountRoot = countRootD

        ' Writing the square back raises ValueChanged again; guiWorking makes that call return at
        ' once.
        nudMerge.Value = Converter.MergeCount
        guiWorking = False
    End Sub

    ''' <summary>
    ''' Redraws the result into Drawer's buffer on its own thread. With refreshDisplay the display
    ''' repaints once the buffer is ready. Before any result there is nothing to draw.
    ''' </summary>
    Private Sub refreshDrawer(ByVal refreshDisplay As Boolean)
        Drawer.BeginRefreshBuffer(If(refreshDisplay, New RefreshCallback(AddressOf Display.Refresh), Nothing))
    End Sub

    Private Sub CharClip_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudChrWidth.ValueChanged, nudChrHeight.ValueChanged
        ' CharRange takes the two numeric values as one size, and the result is redrawn at once.
        Drawer.CharRange = New Size(CInt(nudChrWidth.Value), CInt(nudChrHeight.Value))
        refreshDrawer(True)
    End Sub

    Private Sub btnFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFont.Click
        Dim fntDlg As New FontDialog()

        With fntDlg
            .AllowScriptChange = False
            .FontMustExist = True
            .ShowApply = True
            .ShowEffects = False
            ' Fixed-pitch fonts give every character the same width.
            .FixedPitchOnly = True
            .Font = Drawer.Font

            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                Drawer.Font = .Font
                ' The button shows the chosen font as a preview.
                btnFont.Font = .Font
                refreshDrawer(True)
            End If
        End With
    End Sub

    Private Sub tsmAsImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAsImage.Click
        saveFileDlg.Filter = "PNG|*.png|BMP|*.bmp|GIF|*.gif"
        saveFileDlg.FileName = Path.ChangeExtension(saveFileDlg.FileName, "png")

        If (saveFileDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Dim bmp As New Bitmap(Drawer.ImageSize.Width, Drawer.ImageSize.Height)
            Dim bounds As New Rectangle(0, 0, bmp.Width, bmp.Height)
            Dim gr As Graphics = Graphics.FromImage(bmp)
            Try
                ' A new Bitmap starts transparent, so it is filled with the display's back color
                ' first.
                Using br As New SolidBrush(Me.Display.BackColor)
                    gr.FillRectangle(br, bounds)
                End Using
                Drawer.Draw(gr, bounds, bounds)
            Finally
                If gr IsNot Nothing Then gr.Dispose()
            End Try

            ' The format is picked by the end of the file name, in any case. A name ending in none
            ' of these is not saved.
            Select Case True
                Case saveFileDlg.FileName.ToLower.EndsWith("png")
                    bmp.Save(saveFileDlg.FileName, Imaging.ImageFormat.Png)
                Case saveFileDlg.FileName.ToLower.EndsWith("gif")
                    bmp.Save(saveFileDlg.FileName, Imaging.ImageFormat.Gif)
                Case saveFileDlg.FileName.ToLower.EndsWith("bmp")
                    bmp.Save(saveFileDlg.FileName, Imaging.ImageFormat.Bmp)
            End Select
            bmp.Dispose()
        End If
    End Sub

    Private Sub TextFileExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmExUnformatted.Click, tsmExUnformattedSpaces.Click
        saveFileDlg.Filter = "Text file|*.txt"
        saveFileDlg.FileName = Path.ChangeExtension(saveFileDlg.FileName, "txt")
        If (saveFileDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Dim fileWriter As New StreamWriter(saveFileDlg.FileName, False, System.Text.Encoding.Default)
            ' The menu item with spaces passes True and the plain one False; both share this
            ' handler.
            Writer.WriteText(fileWriter, sender Is tsmExUnformattedSpaces)
            fileWriter.Close()
        End If
    End Sub

#Region "Progress"
    Private Sub ProgressTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick
        ' NaN (no worker yet, or after Abort) or a value above 1 shows a marquee; otherwise
        ' progress becomes a percentage, so 0.42 gives 42.
        If Double.IsNaN(Converter.Progress) Or Converter.Progress > 1 Then
            ProgressBar.Style = ProgressBarStyle.Marquee
        Else
            ProgressBar.Value = Converter.Progress * 100
            ProgressBar.Style = ProgressBarStyle.Continuous
        End If
    End Sub

    ''' <summary>
    ''' This instance exists only so that Handles can attach to Converter's shared Finished event.
    ''' </summary>
    Private WithEvents converterEvents As New Converter

    Private Sub converter_Finished() Handles converterEvents.Finished
        If Me.InvokeRequired Then
            ' Finished is raised from closeThread on a worker or starter thread, so the handler
            ' reruns itself on the UI thread.
            Me.Invoke(New MethodInvoker(AddressOf converter_Finished))
        Else
            Me.setConversionStatus(False)
            ' Export opens only after a run has finished.
            tsmExport.Enabled = True
            refreshDrawer(True)
        End If
    End Sub
#End Region

    Private Sub btnBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackColor.Click
        Dim clrDlg As New ColorDialog

        clrDlg.Color = Display.BackColor
        If (clrDlg.ShowDialog() = DialogResult.OK) Then
            Display.BackColor = clrDlg.Color
            btnBackColor.BackColor = clrDlg.Color
            ' The text takes the inverse of the back color so it stays readable: (30, 60, 90)
            ' gives (225, 195, 165).
            btnBackColor.ForeColor = Color.FromArgb(255 - Display.BackColor.R, 255 - Display.BackColor.G, 255 - Display.BackColor.B)
            refreshDrawer(True)
        End If
    End Sub

    Private Sub tsmInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmInfo.Click
        Using info As New AboutForm()
            info.ShowDialog()
        End Using
    End Sub

    Private Sub MainForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' When idle, S opens a source, C configures on the methods tab and R starts a run; during
        ' a run only A works, and it aborts.
        If (Not conversionInProgress) Then
            Select Case e.KeyCode
                Case Keys.S
                    Me.browseSource(sender, e)
                Case Keys.C
                    If (Me.TabControl.SelectedTab Is Me.tabMethods) Then Me.configMethod(sender, e)
                Case Keys.R
                    Me.tsbConvert_Click(sender, e)
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.A
                    Me.tsbConvert_Click(sender, e)
            End Select
        End If
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The thread count defaults to the number of logical processors.
        nudThreads.Value = Environment.ProcessorCount
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        picSource.AllowDrop = True
        ' AvailableMethods returns a new list, but its items are the same method instances that
        ' get added to AppliedConversions.
        clstConversions.Items.AddRange(app.AvailableMethods.ToArray)
        btnFont.Font = Drawer.Font
    End Sub

End Class
End Namespace
