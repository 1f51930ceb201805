''' <summary>
''' Switches the current thread to a named culture and re-applies a form's localized resources, so
''' an open form shows the new language without being recreated. SetLanguage first applies the
''' form's own entries under "$this". The Control overload then walks the control tree, matching
''' each control by its Name. ToolStrips go to a second overload because their items are not child
''' controls, and the item overload descends through drop-down menus.
''' </summary>
Public Class LanguageHelper
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean
        ' Any failure returns False instead of throwing, for example a name GetCultureInfo does
        ' not recognise.
        Try
            '设置区域名称，名称不同，显示的语言不同
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            ' CurrentUICulture, set above, chooses the resource set; CurrentCulture also changes
            ' number and date formatting on this thread.
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            '设置多国语言
            Dim res As New System.ComponentModel.ComponentResourceManager(frm.GetType)
            res.ApplyResources(frm, "$this")
            ApplyResouce(frm, res)
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function

    Private Shared Sub ApplyResouce(ByVal control As Windows.Forms.Control, ByVal res As System.ComponentModel.ComponentResourceManager)
        Dim c As Windows.Forms.Control
        For Each c In control.Controls
            res.ApplyResources(c, c.Name)
            ApplyResouce(c, res)
            If c.GetType Is GetType(ToolStrip) Or c.GetType.IsSubclassOf(GetType(ToolStrip)) Then
                ' The cast selects the ToolStrip overload; only this path reaches the strip's
                ' items.
                ApplyResouce(DirectCast(c, ToolStrip), res)
            End If
        Next
    End Sub

    Private Shared Sub ApplyResouce(toolstrip As ToolStrip, resources As System.ComponentModel.ComponentResourceManager)
        Dim t As ToolStripItem
        If toolstrip.Items.Count > 0 Then
            For Each t In toolstrip.Items
                ApplyResouce(t, resources)
            Next
        End If
    End Sub

    Private Shared Sub ApplyResouce(item As ToolStripItem, resources As System.ComponentModel.ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim downItem As ToolStripDropDownItem = CType(item, ToolStripDropDownItem)
            If downItem.DropDownItems.Count > 0 Then
                Dim dItem As ToolStripItem
                For Each dItem In downItem.DropDownItems
                    ApplyResouce(dItem, resources)
                Next
            End If
        End If

    End Sub

End Class
