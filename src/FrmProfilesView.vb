' Lets F1 open the services-profiles help topic, keeps the service-name column's width following
' changes in form width, and sorts the services list by whichever column header is clicked.
' SortingColumn is the one header that carries a two-character " ↑" or " ↓" suffix, and that
' suffix also records the current direction for the next click. OldWidth is captured when a resize
' drag starts and compared with the width when it ends.
Imports System.Windows.Forms
Imports System.ServiceProcess

Public Class FrmProfilesView

    Private SortingColumn As ColumnHeader
    ''' <summary>
    ''' Set in ResizeBegin and read in ResizeEnd, so the column is adjusted once per drag rather
    ''' than continuously.
    ''' </summary>
    Private OldWidth As Integer
    Private NewWidth As Integer

    Private Sub FrmProfilesView_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Services Profiles.htm")
            e.Handled = True
        End If
    End Sub

    Private Sub FrmProfilesView_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        OldWidth = Me.Size.Width
    End Sub

    Private Sub FrmProfilesView_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        NewWidth = Me.Size.Width
        ' Both branches add the signed width change to the column, e.g. a form going from 800 to
        ' 950 widens the column by 150, and from 950 to 800 narrows it by 150.
        If NewWidth > OldWidth Then
            ColSrvcName.Width = ColSrvcName.Width + (NewWidth - OldWidth)
        Else
            ColSrvcName.Width = ColSrvcName.Width - (OldWidth - NewWidth)
        End If
    End Sub

    Private Sub LstServices_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LstServices.ColumnClick
        Dim new_sorting_column As ColumnHeader = LstServices.Columns(e.Column)

        Dim sort_order As System.Windows.Forms.SortOrder
        If SortingColumn Is Nothing Then
            sort_order = Windows.Forms.SortOrder.Ascending
        Else
            If new_sorting_column.Equals(SortingColumn) Then
                ' A repeat click on the ascending column flips it to descending; any other click
                ' sorts ascending.
                If SortingColumn.Text.EndsWith(" ↑") Then
                    sort_order = Windows.Forms.SortOrder.Descending
                Else
                    sort_order = Windows.Forms.SortOrder.Ascending
                End If
            Else
                sort_order = Windows.Forms.SortOrder.Ascending
            End If
            ' Strips the previous header's arrow before a new one is added; every sort appends a
            ' suffix, so the last two characters are always it.
            SortingColumn.Text = SortingColumn.Text.Remove(SortingColumn.Text.Length - 2, 2)
        End If


        SortingColumn = new_sorting_column
        If sort_order = Windows.Forms.SortOrder.Ascending Then
            SortingColumn.Text = SortingColumn.Text & " ↑"
        Else
            SortingColumn.Text = SortingColumn.Text & " ↓"
        End If


        LstServices.ListViewItemSorter = New ListViewSort(e.Column, sort_order)
        LstServices.Sort()
    End Sub
End Class
