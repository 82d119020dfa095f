' Starts the program. It gathers one instance of each non-abstract type implementing IConversion,
' first from its own assembly and then from each file ending in .dll in the plugins folder beside
' it, and opens the main window as a dialog.
Imports System.IO
Imports System.Reflection

Public Class app
    Private Shared avMethods As New List(Of Conversion.Methods.IConversion)

    ''' <summary>
    ''' the application's local directory
    ''' </summary>
    Friend Shared ReadOnly startupPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' the plugin directory
    ''' </summary>
    ''' <remarks>the plugins are searched here.</remarks>
    Private Shared ReadOnly pluginPath As String = Path.Combine(startupPath, "plugins")

    Private Shared Sub gatherMethods()
        gatherMethods(Assembly.GetExecutingAssembly)

        If Not Directory.Exists(pluginPath) Then Exit Sub
        For Each pluginFile In Directory.GetFiles(pluginPath)
            If Not pluginFile.EndsWith(".dll") Then Continue For
            ' A file that fails to load, or a type in it that cannot be created, ends the scan of
            ' that file only; types already added stay listed.
            Try
                gatherMethods(Assembly.LoadFile(pluginFile))
            Catch
            End Try
        Next
    End Sub

    Private Shared Sub gatherMethods(ByVal a As Assembly)
        For Each t In a.GetTypes()
            ' Check for an interface
            If Array.IndexOf(t.GetInterfaces(), GetType(Conversion.Methods.IConversion)) > -1 And Not t.IsAbstract Then
                avMethods.Add(Activator.CreateInstance(t))
            End If
        Next
    End Sub

    <STAThread()> _
    Shared Sub main(ByVal args() As String)
        gatherMethods()
        Application.EnableVisualStyles()
        Dim mainWindow As New GUI.MainForm()
        mainWindow.ShowDialog()
    End Sub

    Friend Shared ReadOnly Property AvailableMethods() As List(Of Conversion.Methods.IConversion)
        Get
            ' Callers get a copy, so changing it leaves the gathered list unchanged.
            Return New List(Of Conversion.Methods.IConversion)(avMethods)
        End Get
    End Property


End Class
