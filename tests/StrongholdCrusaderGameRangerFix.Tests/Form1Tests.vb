Public Class Form1Tests

    <Fact>
    Public Sub LoadRestoresStoredUserName()
        Stronghold_Crusader_Game_Ranger_Fix.My.MySettings.Default.username = "stored"
        Using restored As New Form1()
            restored.Show()
            Assert.Equal("stored", restored.TextBoxUser.Text)
        End Using
    End Sub
End Class
