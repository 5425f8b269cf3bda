' Shows a file by clearing the previous view, then titling it with the path and its shell icon. It
' picks a plugin assembly by the lowercase extension and loads it from the Plugins folder under
' the startup path. Every IPlugin type found is created, hosted in Panel1 and asked to view the
' file.
Imports System.Windows.Forms
Imports System.Reflection
Imports System.IO
Imports Plugins

Public Class ViewControl

    Public Function View(ByVal FilePath As String) As String
        Clear()

        TitleControl1.Text = FilePath
        Dim icon As Icon = IconHandler.GetIcon(FilePath, True)
        TitleControl1.Picture = icon.ToBitmap

        Dim re As String = ""
        ' An empty name means no plugin handles this extension, and Label1 is shown instead.
        Dim plugin As String = PluginFromExt(Path.GetExtension(FilePath).ToLower)

        If plugin <> "" Then
            Try
                Dim a As Assembly

                a = Assembly.LoadFrom(Application.StartupPath & "\Plugins\" & plugin)
                Dim PluginInterface As Type
                Dim t As Type
                ' Each matching type gets its own instance, and re keeps only the last plugin's
                ' result.
                For Each t In a.GetTypes
                    PluginInterface = t.GetInterface("Plugins.IPlugin")
                    If Not IsNothing(PluginInterface) Then
                        Dim p As IPlugin = Activator.CreateInstance(t)
                        Me.Panel1.Controls.Add(CType(p, Control))
                        re = p.View(FilePath)
                    End If
                Next

            Catch ex As Exception
                ' On failure the error is reported and re keeps whatever a plugin returned before
                ' the exception.
                Messages.ErrorMessage(ex)
            End Try
        Else
            Me.Label1.Visible = True
        End If

        Return re
    End Function

    Public Sub Clear()
        Me.TitleControl1.Text = ""
        Me.TitleControl1.Picture = Nothing
        Me.Label1.Visible = False
        Do While Me.Panel1.Controls.Count > 0
            ' Disposes the previous plugin controls; Controls.Clear only detaches them.
            Me.Panel1.Controls(0).Dispose()
        Loop
        Me.Panel1.Controls.Clear()
    End Sub
End Class
