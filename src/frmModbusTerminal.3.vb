Imports System.Math
Partial Public Class frmModbusTerminal
    Inherits System.Windows.Forms.Form

    ' Sub per la gestione del cambiamento del tipo di variabile del dato
    Public Sub imposta_Panel_multi_03_04(start As Single, num_reg As Byte)
        ' Running address: it holds the start of the row being labelled, then moves past that row.
        ' A Single represents every whole number up to 16,777,216 exactly, so 16-bit register
        ' addresses display without rounding.
        Dim tmp As Single = 0
        ' Reset here so that repeated calls, one per type change, rebuild the total instead of
        ' adding to the previous one.
        n_tot_reg = 0
        ' The thresholds rise by one per row, so row N is handled only when num_reg is greater
        ' than N. If this first test fails every later one fails too. A num_reg above 32 behaves
        ' like 32. With num_reg 0 no row is touched, the labels keep their old text and the total
        ' stays 0.
        If num_reg >= 1 Then
            ' tmp is seeded only here. Every later row reads the address its predecessor left
            ' behind, so the row blocks must stay in ascending order and none can be skipped
            ' without shifting the addresses after it.
            tmp = start
            Label26.Text = tmp.ToString
            ' The type chosen in this row's combo decides how many registers the row spans. It is
            ' read only after the row's label is written and before the next row is labelled. An
            ' index outside both lists, including -1 when nothing is selected, adds nothing to
            ' either counter, so the next row shows the same address as this one.
            Select Case cmb_in_0.SelectedIndex
                ' Indices 0 to 3 and 16 take a single register.
                Case 0, 1, 2, 3, 16
                    ' A single-register choice moves tmp and n_tot_reg by the same step, and so
                    ' does the two-register case below. Whenever num_reg is at least 1, both start
                    ' aligned, with tmp at start and n_tot_reg at 0. So after the last handled
                    ' row, tmp equals start plus n_tot_reg. Any edit that changes one step without
                    ' the other breaks that link.
                    tmp += 1
                    n_tot_reg += 1
                ' Indices 4 to 15 take two consecutive registers: the next row starts two
                ' addresses higher and the total grows by two.
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    ' Example: with start 100 and this combo on index 5, row 1's label will read
                    ' 102 and n_tot_reg is 2 so far. With index 16 it would read 101.
                    tmp += 2
                    n_tot_reg += 2
            End Select
            ' Rows are only ever made visible here. A row at or beyond num_reg keeps whatever
            ' visibility it already had, from an earlier call or from the designer.
            Label26.Visible = True
            ' Showing the text box and combo does not touch their contents. Text typed earlier and
            ' the chosen type survive a rebuild, so a type change in one row only moves the
            ' addresses of the rows after it.
            Txt_data_0.Visible = True
            cmb_in_0.Visible = True
        End If
        ' Worked example: start 100 and num_reg 3, with combo indices 0, 5 and 16. The labels read
        ' 100, 101 and 103, tmp ends at 104 and n_tot_reg ends at 4. Rows 3 to 31 are skipped and
        ' keep their previous label text.
        If num_reg >= 2 Then
            ' Written before the Select so the label shows where this row begins, not where the
            ' next row begins.
            Label27.Text = tmp.ToString
            ' Every block follows one pattern. Row k pairs Label(26+k) with Txt_data_k and
            ' cmb_in_k, and it runs when num_reg is at least k+1. Changing a row means changing
            ' the label, text box, combo and threshold together, or a label will show another
            ' row's address.
            Select Case cmb_in_1.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label27.Visible = True
            Txt_data_1.Visible = True
            ' Visibility is set after the Select, but this does not affect the count.
            ' SelectedIndex is read from the combo even while it is still hidden, so a row that
            ' was hidden before this call still adds the width of its selected type.
            cmb_in_1.Visible = True
        End If
        If num_reg >= 3 Then
            Label28.Text = tmp.ToString
            Select Case cmb_in_2.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label28.Visible = True
            Txt_data_2.Visible = True
            cmb_in_2.Visible = True
        End If
        If num_reg >= 4 Then
            ' Row 3's label lies between start plus 3, when rows 0 to 2 all take one register, and
            ' start plus 6, when they all take two. It can be lower when a combo before it has
            ' nothing selected, because that row then adds nothing.
            Label29.Text = tmp.ToString
            Select Case cmb_in_3.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label29.Visible = True
            Txt_data_3.Visible = True
            cmb_in_3.Visible = True
        End If
        If num_reg >= 5 Then
            Label30.Text = tmp.ToString
            Select Case cmb_in_4.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            ' Lowering num_reg from 6 to 4 on a later call leaves rows 4 and 5 on screen with the
            ' labels from the earlier call. Those labels no longer match anything, and n_tot_reg
            ' now counts only rows 0 to 3, so the visible rows and the total can disagree.
            Label30.Visible = True
            Txt_data_4.Visible = True
            cmb_in_4.Visible = True
        End If
        If num_reg >= 6 Then
            Label31.Text = tmp.ToString
            Select Case cmb_in_5.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label31.Visible = True
            Txt_data_5.Visible = True
            cmb_in_5.Visible = True
        End If
        If num_reg >= 7 Then
            Label32.Text = tmp.ToString
            Select Case cmb_in_6.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label32.Visible = True
            Txt_data_6.Visible = True
            cmb_in_6.Visible = True
        End If
        If num_reg >= 8 Then
            Label33.Text = tmp.ToString
            Select Case cmb_in_7.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label33.Visible = True
            Txt_data_7.Visible = True
            cmb_in_7.Visible = True
        End If
        If num_reg >= 9 Then
            Label34.Text = tmp.ToString
            Select Case cmb_in_8.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label34.Visible = True
            Txt_data_8.Visible = True
            cmb_in_8.Visible = True
        End If
        ' By this tenth row the address has moved from start by the sum of the nine previous
        ' widths. That sum is between 9 and 18 when every earlier combo holds a listed index.
        If num_reg >= 10 Then
            Label35.Text = tmp.ToString
            Select Case cmb_in_9.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label35.Visible = True
            Txt_data_9.Visible = True
            cmb_in_9.Visible = True
        End If
        If num_reg >= 11 Then
            Label36.Text = tmp.ToString
            Select Case cmb_in_10.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label36.Visible = True
            ' The total is rebuilt from every handled combo on each call. Switching this row
            ' between a single-register and a two-register type changes n_tot_reg by exactly one,
            ' and each later label moves by the same one.
            Txt_data_10.Visible = True
            cmb_in_10.Visible = True
        End If
        If num_reg >= 12 Then
            Label37.Text = tmp.ToString
            Select Case cmb_in_11.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label37.Visible = True
            Txt_data_11.Visible = True
            cmb_in_11.Visible = True
        End If
        If num_reg >= 13 Then
            Label38.Text = tmp.ToString
            Select Case cmb_in_12.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label38.Visible = True
            Txt_data_12.Visible = True
            cmb_in_12.Visible = True
        End If
        If num_reg >= 14 Then
            Label39.Text = tmp.ToString
            Select Case cmb_in_13.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label39.Visible = True
            Txt_data_13.Visible = True
            cmb_in_13.Visible = True
        End If
        If num_reg >= 15 Then
            Label40.Text = tmp.ToString
            Select Case cmb_in_14.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label40.Visible = True
            Txt_data_14.Visible = True
            cmb_in_14.Visible = True
        End If
        ' Worked example for row 15: with start 0 and all fifteen earlier rows on two-register
        ' types, its label reads 30. With all of them on single-register types it reads 15.
        If num_reg >= 16 Then
            Label41.Text = tmp.ToString
            Select Case cmb_in_15.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label41.Visible = True
            Txt_data_15.Visible = True
            cmb_in_15.Visible = True
        End If
        If num_reg >= 17 Then
            Label42.Text = tmp.ToString
            Select Case cmb_in_16.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label42.Visible = True
            Txt_data_16.Visible = True
            cmb_in_16.Visible = True
        End If
        If num_reg >= 18 Then
            Label43.Text = tmp.ToString
            Select Case cmb_in_17.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label43.Visible = True
            Txt_data_17.Visible = True
            cmb_in_17.Visible = True
        End If
        If num_reg >= 19 Then
            Label44.Text = tmp.ToString
            Select Case cmb_in_18.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label44.Visible = True
            Txt_data_18.Visible = True
            cmb_in_18.Visible = True
        End If
        ' With num_reg 20 this is the last handled row. Afterwards tmp holds the address just past
        ' the final counted register. For start 0 and twenty single-register rows that value is
        ' 20, equal to n_tot_reg.
        If num_reg >= 20 Then
            Label45.Text = tmp.ToString
            Select Case cmb_in_19.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label45.Visible = True
            Txt_data_19.Visible = True
            cmb_in_19.Visible = True
        End If
        If num_reg >= 21 Then
            Label46.Text = tmp.ToString
            Select Case cmb_in_20.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label46.Visible = True
            Txt_data_20.Visible = True
            cmb_in_20.Visible = True
        End If
        If num_reg >= 22 Then
            Label47.Text = tmp.ToString
            Select Case cmb_in_21.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label47.Visible = True
            Txt_data_21.Visible = True
            cmb_in_21.Visible = True
        End If
        If num_reg >= 23 Then
            Label48.Text = tmp.ToString
            ' Index 16 comes after the two-register range yet counts as one register. The Case
            ' lists match exact indices, so a combo entry at index 17 or beyond would count as
            ' zero registers until it is added to one of the lists in every block.
            Select Case cmb_in_22.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label48.Visible = True
            Txt_data_22.Visible = True
            cmb_in_22.Visible = True
        End If
        If num_reg >= 24 Then
            Label49.Text = tmp.ToString
            Select Case cmb_in_23.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label49.Visible = True
            Txt_data_23.Visible = True
            cmb_in_23.Visible = True
        End If
        If num_reg >= 25 Then
            Label50.Text = tmp.ToString
            Select Case cmb_in_24.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label50.Visible = True
            Txt_data_24.Visible = True
            cmb_in_24.Visible = True
        End If
        If num_reg >= 26 Then
            Label51.Text = tmp.ToString
            Select Case cmb_in_25.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label51.Visible = True
            Txt_data_25.Visible = True
            cmb_in_25.Visible = True
        End If
        If num_reg >= 27 Then
            Label52.Text = tmp.ToString
            Select Case cmb_in_26.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label52.Visible = True
            Txt_data_26.Visible = True
            cmb_in_26.Visible = True
        End If
        If num_reg >= 28 Then
            Label53.Text = tmp.ToString
            Select Case cmb_in_27.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label53.Visible = True
            Txt_data_27.Visible = True
            cmb_in_27.Visible = True
        End If
        If num_reg >= 29 Then
            Label54.Text = tmp.ToString
            Select Case cmb_in_28.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label54.Visible = True
            Txt_data_28.Visible = True
            cmb_in_28.Visible = True
        End If
        If num_reg >= 30 Then
            Label55.Text = tmp.ToString
            Select Case cmb_in_29.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label55.Visible = True
            Txt_data_29.Visible = True
            cmb_in_29.Visible = True
        End If
        If num_reg >= 31 Then
            Label56.Text = tmp.ToString
            Select Case cmb_in_30.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label56.Visible = True
            Txt_data_30.Visible = True
            cmb_in_30.Visible = True
        End If
        ' Row 31 is the last row. A larger num_reg shows no further rows and adds nothing more to
        ' n_tot_reg.
        If num_reg >= 32 Then
            ' The final label reads from start plus 31 to start plus 62 when all earlier combos
            ' hold listed indices. After this block n_tot_reg is at most 64, two registers for
            ' each of the 32 rows.
            Label57.Text = tmp.ToString
            Select Case cmb_in_31.SelectedIndex
                Case 0, 1, 2, 3, 16
                    tmp += 1
                    n_tot_reg += 1
                Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                    tmp += 2
                    n_tot_reg += 2
            End Select
            Label57.Visible = True
            Txt_data_31.Visible = True
            cmb_in_31.Visible = True
        End If
        ' Both buttons are enabled whatever num_reg was, including 0, when no row is shown and
        ' n_tot_reg is 0.
        Button_Send.Enabled = True
        ' Nothing in this method disables either button, so every call leaves both enabled
        ' whatever the rows hold.
        Button_Loop.Enabled = True
    End Sub

End Class
