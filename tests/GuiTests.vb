Imports System.IO
Imports System.Reflection
Imports ImageTyper.Conversion
Imports ImageTyper.Conversion.Methods
Imports ImageTyper.Export

''' <summary>
''' A method from outside the program: the test copies its own assembly into plugins/.
''' </summary>
Public Class SamplePlugin
    Implements IConversion

    ''' <summary>
    ''' Only Name is implemented. The test finds this class among app.AvailableMethods by that name.
    ''' </summary>
    Public ReadOnly Property Name() As String Implements IConversion.Name
        Get
            Return "Sample plugin"
        End Get
    End Property
End Class

Public Class GuiTests
    ''' <summary>
    ''' Runs onTick on the UI thread every 50 ms while a modal window is open; it returns True once
    ''' it is done with the window.
    ''' </summary>
    Private Shared Sub whileOpen(ByVal onTick As Func(Of Boolean), ByVal showModal As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub() If onTick() Then t.Stop()
        t.Start()
        showModal()
        t.Stop()
    End Sub

    <Fact>
    Public Sub MainListsPluginMethodsConvertsAndShowsTheResult()
        Dim plugins As String = Path.Combine(app.startupPath, "plugins")
        Directory.CreateDirectory(plugins)
        ' The test assembly is copied in under the plugins folder so that app.main loads
        ' SamplePlugin from it. True overwrites a copy left by an earlier run.
        File.Copy(GetType(SamplePlugin).Assembly.Location, Path.Combine(plugins, "Sample.dll"), True)
        Converter.AppliedConversions.Clear()

        Dim form As GUI.MainForm = Nothing
        Dim methods As New List(Of String)
        Dim shown As Bitmap = Nothing
        Dim ticks As Integer = 0
        Dim appliedAfterUncheck As Integer = -1
        whileOpen(Function()
                      ticks += 1
                      ' The first tick after the main form opens does all the set-up. Later ticks
                      ' only wait for the result.
                      If form Is Nothing Then
                          form = Application.OpenForms.OfType(Of GUI.MainForm).First
                          For Each m In form.clstConversions.Items
                              methods.Add(m.ToString)
                          Next
                          Converter.Source = TwoBlocks()
                          form.nudMerge.Value = 4
                          ' Single color replaces Original color; unchecking it leaves ANSI/ASCII alone.
                          For Each i In New Integer() {0, 1, 3, -3, 1}
                              form.clstConversions.SelectedIndex = Math.Abs(i)
                              form.clstConversions.SetItemChecked(Math.Abs(i), i >= 0)
                              If i < 0 Then appliedAfterUncheck = Converter.AppliedConversions.Count
                          Next
                          Drawer.CharRange = Drawer.CharRange
                          form.tsbConvert.PerformClick()
                      ElseIf (form.StatusLabel.Text = "Ready" AndAlso Drawer.BufferValid) Or ticks > 200 Then
                          shown = New Bitmap(form.Display.Width, form.Display.Height)
                          form.Display.DrawToBitmap(shown, New Rectangle(Point.Empty, shown.Size))
                          form.Close()
                          Return True
                      End If
                      Return False
                  End Function, Sub() app.main(New String() {}))
        ' Detach the closed window from the converter's Finished event.
        GetType(GUI.MainForm).GetProperty("converterEvents", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, Nothing, Nothing)
        ' The plugin folder is removed before the asserts, so a failing assert doesn't leave it
        ' behind.
        Directory.Delete(plugins, True)

        ' Only the first four entries are compared, so any methods listed after them don't matter.
        Assert.Equal({"ANSI/ASCII", "Original color", "Single character", "Single color"}, methods.Take(4))
        Assert.Contains(app.AvailableMethods, Function(m) m.Name = "Sample plugin")
        Assert.Equal(1, appliedAfterUncheck)
        Assert.True(ticks <= 200, "the result was not converted and drawn")
        Assert.Equal("X"c, Converter.Characters(0, 0))
        Assert.True(form.tsmExport.Enabled)
        Assert.True(HasPurple(shown), "the display does not show the X in its colour")
    End Sub

    <Fact>
    Public Sub MergeRoundedUpPastTheMaximumTakesTheLargestSquareBelowIt()
        Dim form As New GUI.MainForm
        form.nudMerge.Value = 4
        form.nudMerge.Maximum = 50
        Try
            form.nudMerge.Value = 50
            ' 50 is not a square, and the next square up, 64, is past the maximum. The largest
            ' square below it is 49, that is 7x7.
            Assert.Equal(49, Converter.MergeCount)
        Finally
            GetType(GUI.MainForm).GetProperty("converterEvents", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, Nothing, Nothing)
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsProductAndVersion()
        Dim about As New GUI.AboutForm
        Dim texts As String = Nothing
        whileOpen(Function()
                      ' The labels are read on the first tick, while the dialog is open. OK then
                      ' closes it so that ShowDialog returns.
                      texts = about.LabelProductName.Text & ", " & about.LabelVersion.Text
                      about.OKButton.PerformClick()
                      Return True
                  End Function, Sub() about.ShowDialog())

        Assert.Equal("ImageTyper, Version 1.0.0.0", texts)
    End Sub

    <Fact>
    Public Sub CharacterDialogChoosesTableAndSteps()
        Dim p As New CharacterPlugin
        whileOpen(Function()
                      ' ShowCfgGUI opens the dialog itself, so ticks return False until the form
                      ' appears in OpenForms.
                      Dim f As GUI.ANSICfgForm = Application.OpenForms.OfType(Of GUI.ANSICfgForm).FirstOrDefault
                      If f Is Nothing Then Return False
                      f.radANSI.Checked = True
                      f.nudSteps.Value = 2
                      f.btnClose.PerformClick()
                      Return True
                  End Function, AddressOf p.ShowCfgGUI)

        ' Choosing ANSI with 2 steps gives a two-entry set taken from the ANSI table.
        Assert.Equal(SourceSetType.ANSI, p.DerivedFrom)
        Assert.Equal(2, p.SourceSet.Length)

        ' One dialog shown again for p leaves the plugin it was shown for before alone.
        Dim other As New CharacterPlugin
        Dim dlg As New GUI.ANSICfgForm
        For Each plugin In {other, p}
            whileOpen(Function()
                          dlg.btnClose.PerformClick()
                          Return True
                      End Function, Sub() dlg.ShowDialog(plugin))
        Next
        ' A new CharacterPlugin is expected to hold the whole ASCII table. These asserts check
        ' that the later showing for p did not change it.
        Assert.Equal(SourceSetType.ASCII, other.DerivedFrom)
        Assert.Equal(CharacterPlugin.ascii.Length, other.SourceSet.Length)
    End Sub

    ''' <summary>
    ''' Opens the plugin's dialog as Configure does, picks c and presses the button; returns the
    ''' character that was selected when the dialog opened.
    ''' </summary>
    Private Shared Function choose(ByVal p As SingleCharPlugin, ByVal c As String, ByVal button As String) As String
        Dim before As String = Nothing
        whileOpen(Function()
                      Dim f As GUI.SngCharForm = Application.OpenForms.OfType(Of GUI.SngCharForm).FirstOrDefault
                      If f Is Nothing Then Return False
                      Dim list As ListView = f.Controls.OfType(Of ListView).First
                      ' An item must already be selected when the dialog opens, or
                      ' SelectedItems(0) throws. That item is the character the plugin held.
                      before = list.SelectedItems(0).Text
                      list.SelectedItems.Clear()
                      list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = c).Selected = True
                      f.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                      Return True
                  End Function, AddressOf p.ShowCfgGUI)
        Return before
    End Function

    <Fact>
    Public Sub SingleCharacterDialogOkChangesTheCharacterAndCancelKeepsIt()
        Dim p As New SingleCharPlugin

        ' A new plugin starts with W, and OK stores Q. Converting 4x4 pixels gives 2x2 cells, so
        ' (1, 1) is the last one.
        Assert.Equal("W", choose(p, "Q", "OK"))
        Convert(New Bitmap(4, 4), p)
        Assert.Equal("Q"c, Converter.Characters(1, 1))

        ' The dialog opens on Q because OK kept it. Cancel discards the # choice.
        Assert.Equal("Q", choose(p, "#", "Cancel"))
        Convert(New Bitmap(4, 4), p)
        Assert.Equal("Q"c, Converter.Characters(1, 1))
    End Sub
End Class
