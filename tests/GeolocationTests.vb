''' <summary>The geolocation window.</summary>
Public Class GeolocationTests

    ''' <summary>The menu item stays hidden, so the window is opened as its handler opens it.</summary>
    Private Function OpenWindow() As geolocation
        Dim window As New geolocation
        window.Show()
        Return window
    End Function

    ''' <summary>
    ''' Reads the first item's subitems, the first of which carries the item's own text, so the
    ''' address leads the row.
    ''' </summary>
    Private Function Row(ByVal list As ListView) As String()
        Return list.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray
    End Function

    <Fact>
    Public Sub A_host_gives_its_addresses_and_an_address_is_looked_up_in_the_shipped_file()
        FreshFolder()
        Dim main As Form1 = StartMain()
        Dim window As geolocation = OpenWindow()
        window.TextBox_target.Text = "http://localhost/page"
        ' Setting a URL leaves only its host in the box.
        Assert.Equal("localhost", window.TextBox_target.Text)
        InvokeLink(window, "LinkLabel_get_ipv4")
        ' Trimmed because the listed addresses may carry padding.
        Assert.Contains("127.0.0.1", window.ComboBox_iplist.Items.Cast(Of String).Select(Function(s) s.Trim))
        window.ComboBox_iplist.SelectedItem = window.ComboBox_iplist.Items.Cast(Of String).First(Function(s) s.Trim = "127.0.0.1")
        InvokeLink(window, "LinkLabel_get_geodata")
        ' The second column is the address as a number, a*2^24 + b*2^16 + c*2^8 + d: 127*16777216
        ' + 1 = 2130706433.
        Assert.Equal({"127.0.0.1", "2130706433", "Local network", "0", "0"}, Row(window.ListView_geo_data))
        ' The map links take their templates from the settings.
        Assert.Equal("http://maps.google.com/maps?q=<latitude>,+<longitude>+(<text>)&iwloc=A&hl=en", window.ToolTip1.GetToolTip(window.LinkLabel_map01))
        Assert.Equal("http://www.checksitetraffic.com/ip_address/<ipaddress>", window.ToolTip1.GetToolTip(window.LinkLabel_map03))

        window.TextBox_target_ip.Text = " 10.1.2.3 "
        InvokeLink(window, "LinkLabel_get_geodata01")
        ' The padded input is trimmed before the lookup; an address the file does not place gets
        ' unknow in its last three columns.
        Assert.Equal({"10.1.2.3", "167838211", "unknow", "unknow", "unknow"}, Row(window.ListView_geo_data01))
        window.TextBox_target_ip.Text = "8.8.8.8"
        InvokeLink(window, "LinkLabel_get_geodata01")
        ' 8*16843009 = 134744072, as 16843009 is 2^24 + 2^16 + 2^8 + 1.
        Assert.Equal({"8.8.8.8", "134744072", "United States", "37.751", "-97.822"}, Row(window.ListView_geo_data01))
        window.Dispose()
        CloseMain(main)
    End Sub
End Class
