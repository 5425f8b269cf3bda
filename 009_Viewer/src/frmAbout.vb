' Fills the About dialog from the application's assembly info, then lists plugins found by loading
' each file in a Plugins folder under the startup path. PluginsInfo reflects over each loaded
' assembly, creates every type implementing Plugins.IPlugin and adds a row of its name, version
' and vendor.
Imports Plugins
Imports System.Reflection
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title
        Me.lblProgramName.Text = My.Application.Info.Title
        Me.lblProgramDescription.Text = My.Application.Info.Description
        Me.lblProgramVersion.Text = My.Application.Info.Version.ToString
        Me.lblProgramCopyright.Text = My.Application.Info.Copyright
        Call PluginsInfo()
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("IExplore.exe", "https://secure.shareit.com/shareit/checkout.html?productid=YOUR_PRODUCT_ID&language=English")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("IExplore.exe", "http://soft.seltazo.example")
    End Sub
    Private Sub PluginsInfo()
        ' Clearing first keeps a repeated load from duplicating rows.
        Me.ListView1.Items.Clear()
        Dim PluginItem As ListViewItem
        ' Every file in the folder is tried; with no Plugins folder the list stays empty.
        If Not My.Computer.FileSystem.DirectoryExists(Application.StartupPath + "\Plugins") Then Exit Sub
        For Each ItemName As String In My.Computer.FileSystem.GetFiles(Application.StartupPath + "\Plugins")
            Try
                Dim PluginInterface As Type
                Dim pl As Plugins.IPlugin
                Dim t As Type
                ' A file that is not a loadable assembly throws here and is skipped by the Catch
                ' below.
                Dim PluginsDll As Assembly = Assembly.LoadFrom(ItemName)
                For Each t In PluginsDll.GetTypes
                    ' GetInterface matches by full name and returns Nothing when the type does not
                    ' implement it.
                    PluginInterface = t.GetInterface("Plugins.IPlugin")

                    If Not IsNothing(PluginInterface) Then
                        ' A throw here abandons the remaining types of this file, but rows already
                        ' added from it stay.
                        pl = CType(Activator.CreateInstance(t), Plugins.IPlugin)
                        PluginItem = New ListViewItem
                        PluginItem.Text = pl.PluginName
                        PluginItem.SubItems.Add(pl.Version)
                        PluginItem.SubItems.Add(pl.Vendor)
                        Me.ListView1.Items.Add(PluginItem)
                    End If
                Next
            Catch ex As Exception

            End Try
        Next
    End Sub
End Class
