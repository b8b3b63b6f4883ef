''' <summary>
''' Tests that open the main map window with the registry's GeoDatabase value emptied and pump
''' queued events so the window's start code runs. They then check which menus and controls stay
''' enabled and that the toolbar search boxes keep fixed widths, while WatchMessages records any
''' message box shown.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowWithNoDatabaseLeavesOnlyTheFileMenu()
        Microsoft.Win32.Registry.SetValue(Params_Reg_Path, "GeoDatabase", "")
        WatchMessages()
        Using f As New frmMapWindow
            f.Show()
            Pump()
            Assert.True(f.mnuFile.Enabled)
            Assert.False(f.mnuView.Enabled Or f.mnuEdit.Enabled Or f.mnuHoSo.Enabled Or f.ToolBar01.Enabled)
            Assert.False(f.MapView1.Visible)
            ' No message box may appear while the window starts without a database.
            Assert.Empty(Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ToolbarSearchBoxesKeepTheirDesignedWidths()
        Microsoft.Win32.Registry.SetValue(Params_Reg_Path, "GeoDatabase", "")
        WatchMessages()
        Using f As New frmMapWindow
            f.Show()
            ' A long owner list checks that entered text does not widen the boxes.
            f.txtTenChuSrch.Text = "Nguyễn Văn An, Trần Thị Bình, Lê Văn Cúc"
            Pump()
            Assert.Equal({60, 35, 150}, {f.txtSoThuaSrch.Width, f.txtSoToSrch.Width, f.txtTenChuSrch.Width})
        End Using
    End Sub
End Class
