' One test a job, each through the real Form1 on the port file that the XportIO stand-in keeps
' beside the program's assembly (the form ChDirs there).
Public Class Form1Tests
    Private ReadOnly portFile As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "port48C")

    ' Pumps the form's messages, so Timer1 can tick, until the status shows the expected text.
    Private Shared Function StatusAfterTicks(form As Form1, expected As String) As String
        Dim deadline = DateTime.Now.AddSeconds(3)
        Do While form.cashdrawer_status.Text <> expected AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return form.cashdrawer_status.Text
    End Function

    <Fact>
    Public Sub StartShowsClosedDrawer()
        File.WriteAllText(portFile, "00")
        Using form As New Form1()
            form.Show()
            Assert.Equal("Closed", form.cashdrawer_status.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithFailedDriverShowsNoStateAndNoButton()
        File.WriteAllText(portFile, "40")
        Environment.SetEnvironmentVariable("XPORTIO_DOWN", "1")
        Try
            Using form As New Form1()
                form.Show()
                Assert.Equal("No driver", StatusAfterTicks(form, "Closed"))
                Assert.False(form.Command1.Enabled)
            End Using
        Finally
            Environment.SetEnvironmentVariable("XPORTIO_DOWN", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub OpenButtonOpensDrawerShownOnNextTick()
        File.WriteAllText(portFile, "00")
        Using form As New Form1()
            form.Show()
            form.Command1.PerformClick()
            Assert.Equal("Opened", StatusAfterTicks(form, "Opened"))
        End Using
    End Sub

    <Fact>
    Public Sub TickShowsOnlyBit40OfThePort()
        File.WriteAllText(portFile, "00")
        Using form As New Form1()
            form.Show()
            File.WriteAllText(portFile, "47")
            Assert.Equal("Opened", StatusAfterTicks(form, "Opened"))
            File.WriteAllText(portFile, "07")
            Assert.Equal("Closed", StatusAfterTicks(form, "Closed"))
        End Using
    End Sub
End Class
