Public Class frmTrial
    ''' <summary>
    ''' Set by frmInOutScan.GetRegister when the 15 days are past or settings.dta does not match
    ''' "sd". The notice then ends the program however it is closed.
    ''' </summary>
    Public over_ As Boolean = False

    Private Sub frmTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If over_ Then
            Label1.Text = "The trial period is over." & vbNewLine & "Please contact us: support@vendor.example"
            Button1.Text = "Quit"
        Else
            Label1.Text = "This is a trial version." & vbNewLine & "It may be used for 15 days from the day it was installed."
            Button1.Text = "Continue"
        End If
    End Sub

    Private Sub frmTrial_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If over_ Then End
        frmInOutScan.Enabled = True
        ' Mono's main form, disabled while it loads, keeps its window closed to the mouse when it is
        ' enabled again, so that window is opened here too. Other runtimes have no XplatUI.
        Dim xplatui As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        If xplatui IsNot Nothing Then xplatui.GetMethod("EnableWindow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {frmInOutScan.Handle, True})
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
