<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Start, the demo start dialog, About and the exit prompt.</summary>
Public Class StartTests

    <Fact>
    Public Sub Start_writes_settings_and_profile_folder_then_opens_the_demo_dialog_two_seconds_later()
        FreshFolder()
        Dim main As Form1 = NetworkBXpress.My.MyProject.Forms.Form1
        Dim dialog_opened As DateTime
        ' The reply is registered before Show because the demo dialog opens by itself after
        ' startup; the callback stamps the moment it opened.
        Answer("Continue demo", Sub(f) dialog_opened = DateTime.Now)
        Dim started As DateTime = DateTime.Now
        main.Show()
        Assert.True(File.Exists(database.get_data_path & "system_settings.xml"))
        Assert.True(Directory.Exists(database.get_profile_path))
        Assert.Equal(String.Format("NetworkBXpress Version {0}, {1}", NetworkBXpress.My.Application.Info.Version, database.get_configuration_value("released_date")), main.Text)
        Assert.NotEqual("", database.get_configuration_value("released_date"))
        ' Until the demo dialog is answered, the Profile drop-down stays off; the next test checks
        ' that it turns on.
        Assert.False(main.ToolStripDropDownButton1.Enabled)
        Assert.True(WaitFor(Function() dialog_opened <> Nothing))
        ' The 1.9-second floor checks the two-second delay with a little timer slack; the 6-second
        ' ceiling allows for a slow machine.
        Assert.InRange((dialog_opened - started).TotalSeconds, 1.9, 6)
        ' The menu strip stands centred in the bottom panel, every menu in reach.
        Dim bottom As Control = main.SplitContainer_background01.Panel2
        Assert.InRange(main.ToolStrip_bottomCtrl.Left, 0, bottom.Width - main.ToolStrip_bottomCtrl.Width)
        ' A centred strip has Left*2+Width equal to the panel width, e.g. 250*2+300=800 for an
        ' 800-wide panel; ±2 allows for rounding when halving.
        Assert.InRange(main.ToolStrip_bottomCtrl.Left * 2 + main.ToolStrip_bottomCtrl.Width, bottom.Width - 2, bottom.Width + 2)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Continuing_the_demo_enables_Profile_and_lays_out_one_tile_per_profile()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        MakeProfile("web", "site", "http://127.0.0.1:1/", activate:=False)
        MakeProfile("lan", "router", "127.0.0.1", activate:=False)
        Dim main As Form1 = StartMain()
        Assert.True(main.ToolStripDropDownButton1.Enabled)
        Dim laid_out = Tiles(main)
        Assert.Equal(2, laid_out.Count)
        ' Each tile's parent caption holds comma-separated fields with the profile name second;
        ' sorting makes the check independent of tile order.
        Assert.Equal({"router", "site"}, laid_out.Select(Function(t) t.Parent.Text.Split(","c)(1).Trim).OrderBy(Function(s) s).ToArray)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Exit_in_the_demo_dialog_closes_the_program_through_the_prompt()
        FreshFolder()
        Dim main As Form1 = NetworkBXpress.My.MyProject.Forms.Form1
        ' "Exit" is queued for the demo dialog before Show, while "Yes" is queued afterwards for
        ' the exit prompt.
        Answer("Exit")
        main.Show()
        Answer("Yes")
        ' A hidden window counts as closed as much as a disposed one.
        Assert.True(WaitFor(Function() main.IsDisposed OrElse Not main.Visible))
        Assert.Equal({"Exit now?"}, Asked.ToArray)
    End Sub

    <Fact>
    Public Sub About_shows_product_version_and_copyright_of_the_assembly()
        FreshFolder()
        Dim main As Form1 = StartMain()
        Dim shown As String = ""
        ' Joining every control's text with "|" lets each Contains below find its value, whichever
        ' control shows it.
        Answer("OK", Sub(f) shown = String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
        main.AboutToolStripMenuItem.PerformClick()
        Assert.Contains(NetworkBXpress.My.Application.Info.ProductName, shown)
        Assert.Contains("Version " & NetworkBXpress.My.Application.Info.Version.ToString, shown)
        Assert.Contains(NetworkBXpress.My.Application.Info.Copyright, shown)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Closing_asks_Exit_now_and_No_keeps_the_window_open()
        FreshFolder()
        Dim main As Form1 = StartMain()
        Answer("No")
        main.Close()
        ' The wait gives the prompt and the refused close time to settle before the window is
        ' checked.
        Pump(200)
        Assert.Equal({"Exit now?"}, Asked.ToArray)
        Assert.True(main.Visible)
        Assert.False(main.IsDisposed)
        CloseMain(main)
    End Sub
End Class
