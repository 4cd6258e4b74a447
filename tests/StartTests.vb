Imports System.Windows.Forms
Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub StartOpensFormMain()
        Dim seen As Boolean = False
        WhenShown(Of FormMain)(Sub(f)
                                   seen = True
                                   f.Close()
                               End Sub)
        Call New Global.TestOnlineSupport.My.MyApplication().Run(New String() {})
        Assert.True(seen)
    End Sub
End Class
