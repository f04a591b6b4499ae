Imports System.Drawing
Imports NORSALIX.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Public Sub LoginWindowStartsAsTheMainFormWithItsControls()
        Ui.Run(
            Sub()
                Dim app As New MyApplication()
                Const hidden = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                GetType(MyApplication).GetMethod("OnCreateMainForm", hidden).Invoke(app, Nothing)
                Dim login = MyProject.Forms.LoginForm1
                Assert.Same(login, GetType(MyApplication).GetProperty("MainForm", hidden).GetValue(app))
                login.Show()
                Assert.True(login.Visible)
                Assert.Empty(Ui.Messages)
                Assert.Equal(New Size(420, 289), login.Size)
                Assert.True(login.公司線路_rb.Visible And login.測試線路_rb.Visible)
                Assert.Equal(New String() {"OK", "Cancel"}, {login.OK.Name, login.Cancel.Name})
                Assert.NotNull(login.Icon)
            End Sub)
    End Sub
End Class
