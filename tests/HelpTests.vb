Imports System.IO
Imports MOManager

''' <summary>
''' Opens the help of the main, order and master windows, and checks that each box names its topic
''' in the help file shipped beside the tests.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub HelpButtonsOpenTheirTopicsOfTheShippedHelpFile()
        ' The help file is read as text only to find the topic paths inside it.
        Dim chm As String = Text.Encoding.UTF8.GetString(File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MOManager.chm")))
        Run(Sub(main)
                Assert.All({"/w_main.html", "/w_edit.html", "/w_master.html"}, Sub(topic) Assert.Contains(topic, chm))
                ' Mono hands the topic to a help viewer (chmsee) and, with none here, says so in a
                ' message box that names the file and topic.
                Answer(Box(DialogResult.OK))
                main.btnHelp.PerformClick()
                ' The order form's step shows its help box, which the next Box answers, then opens
                ' the master window; the master step and its Box follow, and then the order form
                ' is cancelled.
                Answer(Sub(f)
                           ' A Label has no PerformClick, so its protected OnClick is called to
                           ' raise Click.
                           CallPrivate(CType(f, frmEdit).lblHelp, "OnClick", EventArgs.Empty)
                           CType(f, frmEdit).btnNewShop.PerformClick()
                           CType(f, frmEdit).btnCancel.PerformClick()
                       End Sub, Box(DialogResult.OK),
                       Sub(f)
                           CallPrivate(CType(f, frmMaster).lblHelp, "OnClick", EventArgs.Empty)
                           CType(f, frmMaster).btnClose.PerformClick()
                       End Sub, Box(DialogResult.OK))
                main.btnNew.PerformClick()
                Assert.Equal(3, Messages.Count)
                Assert.Contains("MOManager.chm::/w_main.html", Messages(0))
                Assert.Contains("MOManager.chm::/w_edit.html", Messages(1))
                Assert.Contains("MOManager.chm::/w_master.html", Messages(2))
            End Sub)
    End Sub
End Class
