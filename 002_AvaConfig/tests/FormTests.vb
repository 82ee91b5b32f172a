Imports Xunit

Public Class FormTests

    <Fact>
    Public Sub EveryFormCanBeCreated()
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
        bed.txtPort.Text = If(Environment.GetEnvironmentVariable("CONSOLE_PORT"), "2121")

        Click(bed, "Button2_Click")
        bed.TextBox1.Text = "C:"
        Click(bed, "Button4_Click")
        Click(bed, "Button1_Click")
        Assert.Contains("weltera.xml", bed.TextBox2.Text)
        Click(bed, "Button5_Click")
        Assert.Contains("weltera.xml", bed.TextBox2.Lines)
        Click(bed, "Button3_Click")

        Assert.Null(FieldOf(bed, "mFTP"))
    End Sub
End Class
