' Stand-in for the AutoUpdater.NET library (package Autoupdater.NET.Official), which the package
' registry here does not serve. It holds only the three members that FrmMain calls: Start reads the
' XML update feed in the background and, when the feed names a newer version than the running
' program's, offers the download in a dialog.

Imports System.Threading

Namespace AutoUpdaterDotNET

    Public Class AutoUpdater

        ''' <summary>Title of the update dialog.</summary>
        Public Shared AppTitle As String

        ''' <summary>Size of the update dialog.</summary>
        Public Shared UpdateFormSize As Size = New Size(600, 250)

        ''' <summary>
        ''' Reads the feed at url, an item with version, url and an optional changelog, without
        ''' blocking the window. A feed that cannot be read, or a version that is not newer than the
        ''' running program's, shows nothing.
        ''' </summary>
        Public Shared Sub Start(ByVal url As String)
            Dim UiContext As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext)
            Dim CurrentVersion As Version = Reflection.Assembly.GetEntryAssembly().GetName().Version
            ThreadPool.QueueUserWorkItem(
                Sub()
                    Try
                        Dim Feed As New Xml.XmlDocument
                        Using Client As New Net.WebClient
                            Feed.LoadXml(Client.DownloadString(url))
                        End Using
                        Dim Item As Xml.XmlNode = Feed.SelectSingleNode("//item")
                        Dim NewVersion As New Version(Item.SelectSingleNode("version").InnerText.Trim)
                        Dim DownloadUrl As String = Item.SelectSingleNode("url").InnerText.Trim
                        Dim Changelog As String = If(Item.SelectSingleNode("changelog")?.InnerText.Trim, "")
                        If NewVersion > CurrentVersion Then
                            UiContext.Post(Sub(state) ShowUpdateDialog(CurrentVersion, NewVersion, DownloadUrl, Changelog), Nothing)
                        End If
                    Catch ex As Exception
                        ' No update is offered when the feed cannot be fetched or read.
                    End Try
                End Sub)
        End Sub

        Private Shared Sub ShowUpdateDialog(ByVal currentVersion As Version, ByVal newVersion As Version, ByVal downloadUrl As String, ByVal changelog As String)
            Using Dialog As New Form With {.Text = AppTitle, .Size = UpdateFormSize, .StartPosition = FormStartPosition.CenterScreen,
                                           .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False}
                Dim Message As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10),
                    .Text = String.Format("A new version of {0} is available.{1}{1}Installed version: {2}{1}New version: {3}{1}{1}{4}",
                                          AppTitle, Environment.NewLine, currentVersion, newVersion, changelog)}
                Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 40}
                Dim ButLater As New Button With {.Text = "Later", .DialogResult = DialogResult.Cancel, .AutoSize = True}
                Dim ButDownload As New Button With {.Text = "Download", .DialogResult = DialogResult.OK, .AutoSize = True}
                Buttons.Controls.AddRange({ButLater, ButDownload})
                Dialog.Controls.AddRange({Message, Buttons})
                Dialog.AcceptButton = ButDownload
                Dialog.CancelButton = ButLater
                If Dialog.ShowDialog() = DialogResult.OK Then
                    Try
                        Process.Start(downloadUrl)
                    Catch ex As ComponentModel.Win32Exception
                        ' No program is there to open the link (Mono finds none here); the program goes on.
                    End Try
                End If
            End Using
        End Sub

    End Class

End Namespace
