' Form whose close button shuts it; each of its handlers uses On Error Resume Next, so a runtime
' error skips that statement instead of stopping.
Imports System.Data.OleDb
Public Class frmDetails
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

    End Sub

    Private Sub frmDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        On Error Resume Next

        Me.Close()
    End Sub

End Class
