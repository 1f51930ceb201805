''' <summary>
''' The output settings page as FrmMain hosts it.
''' </summary>
Public Class PageTests
    <Fact>
    Public Sub PortItemsShowTheirPanelAndEnableTheLimits()
        UI.RunProgram(Sub(main)
                          Dim page As HMP300.Frm_Output = main.fr
                          ' With ComboBox4 on item 27, only Panel2 shows, and GroupBox4 stays
                          ' disabled while neither port holds item 33.
                          page.ComboBox4.SelectedIndex = 27
                          Assert.True(page.Panel2.Visible)
                          Assert.False(page.Panel1.Visible)
                          Assert.False(page.GroupBox4.Enabled)
                          ' Moving ComboBox4 to item 33 hides Panel2 again and enables the limit
                          ' group.
                          page.ComboBox4.SelectedIndex = 33
                          Assert.False(page.Panel2.Visible)
                          Assert.True(page.GroupBox4.Enabled)
                          ' The limit group stays while the other port still has item 33.
                          page.ComboBox2.SelectedIndex = 1
                          Assert.True(page.GroupBox4.Enabled)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ValuesRoundTripThroughIndataConfig()
        UI.RunProgram(Sub(main)
                          Dim page As HMP300.Frm_Output = main.fr
                          Define.IndataConfig(1) = 2200
                          Define.IndataConfig(97) = 4
                          Define.IndataConfig(107) = 110
                          ' ReadWriteFlag sets the direction of the next Enabled toggle: 1 is
                          ' expected to copy IndataConfig into the controls, and 2 (below) copies
                          ' the controls back into it.
                          Define.ReadWriteFlag = 1
                          page.Enabled = False : page.Enabled = True
                          Assert.Equal(4, page.ComboBox5.SelectedIndex)
                          Assert.Equal(110, page.MyControl3.CTrackValue)
                          ' 2200 is 220.0 V in tenths, and 110 percent of that gives the expected
                          ' 242.0V label.
                          Assert.Equal("242.0V", page.MyControl3.LabelActual.Text)

                          ' The bar and the number move together.
                          page.MyControl4.NumericValue.Value = 85
                          Assert.Equal(85, page.MyControl4.TrackBarValue.Value)
                          page.ComboBox12.SelectedIndex = 7
                          Define.ReadWriteFlag = 2
                          page.Enabled = False : page.Enabled = True
                          Assert.Equal(85, Define.IndataConfig(108))
                          Assert.Equal(7, Define.IndataConfig(106))

                          ' Closing the page saves it too.
                          page.ComboBox3.SelectedIndex = 1
                          ' ComboBox3 maps to IndataConfig(102) and is written on close, with no
                          ' ReadWriteFlag change first.
                          page.Close()
                          Assert.Equal(1, Define.IndataConfig(102))
                      End Sub)
    End Sub
End Class
