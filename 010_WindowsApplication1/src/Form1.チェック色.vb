Option Explicit On
Option Strict On
Option Compare Binary
Option Infer Off  '型推論不可

Imports System
Imports System.Collections.Generic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '色関連------------------------------------------------------------------------↓↓↓
    Private Sub ToolStripMenuItem_チェック外す_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェック外す.Click
        リスト判定()
        ' Every handler in this file runs リスト判定 first and then leaves without recolouring whenever
        ' リスト表示 is False.
        If リスト表示 = False Then Exit Sub

        Dim x As Integer
        ' Only the first selected line is recoloured, and a line must be selected.
        x = list.SelectedItems(0).Index
        ' Clearing restores the system window colour, so unmarked lines match the listing's
        ' default background.
        list.Items(x).BackColor = SystemColors.Window
    End Sub

    ''' <summary>
    ''' Marks the first selected line sky blue, following the same guard-then-recolour steps as the
    ''' clearing handler.
    ''' </summary>
    Private Sub ToolStripMenuItem_チェック青_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェック青.Click
        リスト判定()
        If リスト表示 = False Then Exit Sub

        Dim x As Integer
        x = list.SelectedItems(0).Index
        ' Only the item's background is set here; its text and other properties are left as they
        ' were.
        list.Items(x).BackColor = Color.SkyBlue
    End Sub

    ''' <summary>
    ''' Marks the first selected line pink by the same steps.
    ''' </summary>
    Private Sub ToolStripMenuItem_チェック赤_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェック赤.Click
        リスト判定()
        If リスト表示 = False Then Exit Sub

        Dim x As Integer
        x = list.SelectedItems(0).Index
        list.Items(x).BackColor = Color.Pink
    End Sub

    ''' <summary>
    ''' Marks the first selected line yellow by the same steps.
    ''' </summary>
    Private Sub ToolStripMenuItem1_チェック黄_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1_チェック黄.Click
        リスト判定()
        If リスト表示 = False Then Exit Sub

        Dim x As Integer
        ' The index taken from the selection is used to address the same line again through
        ' list.Items.
        x = list.SelectedItems(0).Index
        list.Items(x).BackColor = Color.Yellow
    End Sub
End Class
