''' <summary>
''' Checks that load_resources replaces Form1's icon with one from its embedded resources, and
''' leaves a plain Panel's text unchanged while still resuming its layout.
''' </summary>
Public Class ResourceLoaderTests

    <Fact>
    Public Sub Applies_Form1s_embedded_resources_to_the_form()
        Using form As New WindowsApplication1.Form1()
            Dim replacement As Icon = SystemIcons.Exclamation
            ' A system icon set first shows that load_resources, not the constructor, supplied the
            ' 16-pixel icon checked below.
            form.Icon = replacement
            Loader.ResourceLoader.load_resources(form)
            Assert.NotSame(replacement, form.Icon)
            Assert.Equal(16, form.Icon.Width)
        End Using
    End Sub

    <Fact>
    Public Sub Target_without_embedded_resources_is_left_as_it_was()
        Using panel As New Panel()
            panel.Text = "as built"
            Loader.ResourceLoader.load_resources(panel)
            Assert.Equal("as built", panel.Text)
            ' Its layout was resumed: a layout pass still runs.
            Dim laidOut As Boolean = False
            AddHandler panel.Layout, Sub(sender, e) laidOut = True
            panel.PerformLayout()
            Assert.True(laidOut)
        End Using
    End Sub

End Class
