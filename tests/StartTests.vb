Imports System.Reflection
Imports SyraTo.My

''' <summary>
''' Checks that startup makes the default mainWindow the main form. OnCreateMainForm and MainForm
''' are protected members of MyApplication, so both are reached by reflection. The shown window's
''' Label12 holds its initial text.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormIsMainWindowAndOpens()
        Ui.Run(Sub()
                   Dim app As New MyApplication()
                   Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                   GetType(MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                   Dim main As Form = GetType(MyApplication).GetProperty("MainForm", flags Or BindingFlags.Public).GetValue(app)
                   Assert.Same(MyProject.Forms.mainWindow, main)
                   main.Show()
                   Ui.Pump(200)
                   Assert.True(main.Visible)
                   Assert.Equal("没选择英文字幕", MyProject.Forms.mainWindow.Label12.Text)
                   main.Close()
               End Sub)
    End Sub
End Class
