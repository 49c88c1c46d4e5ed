Imports SpliceProcessorContorller.My

Public Class StartTests
    ''' <summary>
    ''' Relative to the working directory; the language test reads the stored language from here.
    ''' </summary>
    Private Const Ini As String = ".\default.ini"

    <Fact>
    Public Sub Language_switch_recaptions_and_persists()
        ' Switching language must recaption the main window and the Connect form alike, and store
        ' English or Chinese under Lang/Language.
        Click(Main.EnglishToolStripMenuItem)
        Assert.Equal("Settings", Main.设置.Text)
        Assert.Equal("Read back", MyProject.Forms.Connect.ReadBack.Text)
        Assert.Equal("English", Main.GetINI("Lang", "Language", "", Ini))

        Click(Main.中文ToolStripMenuItem)
        Assert.Equal("设置", Main.设置.Text)
        Assert.Equal("读回", MyProject.Forms.Connect.ReadBack.Text)
        Assert.Equal("Chinese", Main.GetINI("Lang", "Language", "", Ini))
    End Sub

    <Fact>
    Public Sub Ini_values_are_written_and_read_back()
        Dim file As String = IO.Path.GetTempFileName()
        Try
            Main.WriteINI("Comsetting", "IP_Port", "866", file)
            Main.WriteINI("Comsetting", "IP_Add", "127.0.0.1", file)
            Main.WriteINI("Lang", "Language", "English", file)
            ' Section and key match regardless of case: this lowercase write replaces 866 under
            ' the first spelling, as the file listing shows, and a lookup in upper case still
            ' returns 900.
            Main.WriteINI("comsetting", "ip_port", "900", file)

            Assert.Equal("900", Main.GetINI("COMSETTING", "IP_PORT", "N/A", file))
            Assert.Equal("127.0.0.1", Main.GetINI("Comsetting", "IP_Add", "N/A", file))
            Assert.Equal("English", Main.GetINI("Lang", "Language", "N/A", file))
            ' A key that exists only in another section, or a section that is absent, gives the
            ' default.
            Assert.Equal("N/A", Main.GetINI("Lang", "IP_Add", "N/A", file))
            Assert.Equal("N/A", Main.GetINI("Missing", "Language", "N/A", file))
            Assert.Equal({"[Comsetting]", "IP_Port=900", "IP_Add=127.0.0.1", "[Lang]", "Language=English"}, IO.File.ReadAllLines(file))

            ' A 300-character value reads back cut to 255 characters.
            Main.WriteINI("Lang", "Language", New String("x"c, 300), file)
            Assert.Equal(255, Main.GetINI("Lang", "Language", "", file).Length)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Every_form_opens_with_its_resources()
        Dim forms As Form() = {MyProject.Forms.Connect, MyProject.Forms.Settings, MyProject.Forms.RES_Set,
            MyProject.Forms.SpliceLeader, MyProject.Forms.LayerLayout, MyProject.Forms.RenameBox,
            MyProject.Forms.OutputWindow, MyProject.Forms.LayerPreviewForm, MyProject.Forms.OverlayLayerForm,
            MyProject.Forms.PipLayerForm}
        ' Each form is shown once and closed, so its load code and resources are exercised.
        For Each f As Form In forms
            f.Show()
            f.Close()
        Next
        Assert.Equal(4, Main.ImageList1.Images.Count)
        Assert.NotNull(Global.SpliceProcessorContorller.My.Resources.Resources.close)
    End Sub
End Class
