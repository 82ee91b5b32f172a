Imports System.IO
Imports System.Xml
Imports Xunit

Public Class FormTests

    <Fact>
    Public Sub EveryFormCanBeCreated()
        ' Each form is built and then disposed, which runs its designer setup without showing it.
        For Each form As Form In New Form() {New frmMain, New frmAbout, New frmConnectionManager, New frmPreferences,
                                             New frmStatus, New frmXMLDebug, New frmTestBed}
            form.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub TestBedListsTheConsoleFolder()
        Dim bed As New frmTestBed
        bed.ipText.Text = "127.0.0.1"
        bed.txtUsername.Text = "xbox"
        bed.txtPass.Text = "xbox"
        ' The test needs an FTP server on this machine with login xbox/xbox on the given port,
        ' 2121 unless CONSOLE_PORT is set, and a weltera.xml in the listing of C:.
        bed.txtPort.Text = If(Environment.GetEnvironmentVariable("CONSOLE_PORT"), "2121")

        Click(bed, "Button2_Click")
        bed.TextBox1.Text = "C:"
        Click(bed, "Button4_Click")
        Click(bed, "Button1_Click")
        Assert.Contains("weltera.xml", bed.TextBox2.Text)
        Click(bed, "Button5_Click")
        Assert.Contains("weltera.xml", bed.TextBox2.Lines)
        Click(bed, "Button3_Click")

        ' After the last handler, the form's private mFTP field must be Nothing.
        Assert.Null(FieldOf(bed, "mFTP"))
    End Sub

    <Fact>
    Public Sub TestBedShowsABadPortAndAMissingLoginInAMessageBox()
        Dim bed As New frmTestBed
        bed.ipText.Text = "127.0.0.1"
        bed.txtPort.Text = "port"

        ' With a non-numeric port and no login filled in, each click must show exactly one message
        ' box. MessageBoxesDuring counts each one and closes it with OK.
        Assert.Equal(1, MessageBoxesDuring(Sub() Click(bed, "Button2_Click")))
        Assert.Equal(1, MessageBoxesDuring(Sub() Click(bed, "Button1_Click")))
        bed.Dispose()
    End Sub

    <Fact>
    Public Sub TimeServerBoxesShowTheTimeServerSection()
        ' default.xml with the time server last, after the proxy's server and port, and its
        ' enabled attribute empty.
        Dim xml As New XmlDocument
        xml.Load("default.xml")
        Dim sntp As XmlElement = CType(xml.GetElementsByTagName("sntp").Item(0), XmlElement)
        sntp.SetAttribute("enabled", "")
        ' AppendChild moves the existing sntp element to the end of the document rather than
        ' copying it.
        xml.DocumentElement.AppendChild(sntp)
        Dim file As String = Path.GetTempFileName()
        xml.Save(file)
        Dim form As New frmMain
        ' The file is loaded straight into the form's private config object, so frmMain_Load never
        ' runs.
        Assert.True(CType(FieldOf(form, "mobjConfigClass"), clsConfigDoc).LoadXML(file))

        ' RefreshForm turns any exception into a message box, so zero boxes means every control
        ' was filled without an error.
        Assert.Equal(0, MessageBoxesDuring(Sub() CallMethod(form, "RefreshForm")))

        Assert.Equal("pool.ntp.org", form.txtSNTPIPAddress.Text)
        Assert.Equal("123", form.txtSNTPPort.Text)
        ' Val of an empty attribute is 0, so the box is unchecked.
        Assert.False(form.chkSNTPEnabled.Checked)
        Assert.Equal("20", form.txtFanSpeed.Text)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub CutKeyIsNotAMenuShortcut()
        Dim form As New frmMain
        ' A False result means the form does not handle Ctrl+X itself.
        Assert.False(CBool(CallMethod(form, "ProcessCmdKey", New Message, Keys.Control Or Keys.X)))
        form.Dispose()
    End Sub
End Class
