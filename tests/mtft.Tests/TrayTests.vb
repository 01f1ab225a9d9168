Imports System.Reflection

''' <summary>The window's close button and the tray icon's menu.</summary>
Public Class TrayTests
    <Fact>
    Public Sub Closing_the_window_hides_it_and_the_tray_shows_it_again()
        Using p As New Program()
            p.Ui(Sub() p.Main.Close())
            Assert.False(p.Ui(Function() p.Main.Visible))
            p.Click(Function() p.Main.cm2_show_mtft)
            Assert.Equal({True, FormWindowState.Normal}, p.Ui(Function() New Object() {p.Main.Visible, p.Main.WindowState}))
            p.Ui(Sub() p.Main.Close())
            p.Raise(Function() p.Main.nicon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
            Assert.Equal({True, FormWindowState.Normal}, p.Ui(Function() New Object() {p.Main.Visible, p.Main.WindowState}))
        End Using
    End Sub

    <Fact>
    Public Sub Exit_writes_the_data_file_saves_the_settings_and_ends_the_program()
        Using p As New Program()
            ' The settings are saved when the My.Application that first read them shuts down; let
            ' this program's be that one.
            GetType(Global.mtft.My.MySettings).GetField("addedHandler", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
            p.Add("write report")
            p.Click(Function() p.Main.cm_sound_notifi)
            p.Click(Function() p.Main.cm2_exit)
            Assert.True(p.Ended)
            Assert.False(p.Main.nicon.Visible)
            Assert.Contains("write report", File.ReadAllText(p.DataFile))
            Assert.True(New Global.mtft.My.MySettings().s_notifi)
        End Using
    End Sub
End Class
