' Drives a panel of three parallel sets of 32 controls: the labels Label26 to Label57, the text
' boxes Txt_data_0 to Txt_data_31 and the combo boxes cmb_in_0 to cmb_in_31. The btn_set handler
' checks that the count in TextBox_number lies between 1 and 32. It then hides and blanks every
' control with resetta_Panel_multi_03_04 and passes the start and count to
' imposta_Panel_multi_03_04. The btn_set_same handler runs copia_tip_in, which copies cmb_in_0's
' selection to the other combo boxes. The controls' Visible flags are the only state these methods
' share, and copia_tip_in acts only on combo boxes still visible after the last set.
Partial Public Class frmModbusTerminal
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The methods below reach every control of the three sets by its own name, so adding a row
    ''' means adding its line to each of those methods.
    ''' </summary>
    Friend WithEvents Txt_data_19 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_18 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_17 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_16 As System.Windows.Forms.TextBox
    Friend WithEvents cmb_in_31 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_in_30 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_in_29 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_in_28 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_in_27 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_in_26 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_in_25 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_in_24 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_data_31 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_30 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_29 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_28 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_27 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_26 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_25 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_data_24 As System.Windows.Forms.TextBox
#End Region

#Region "copia tip"
    ''' <summary>
    ''' Makes each visible combo box from cmb_in_1 to cmb_in_31 show the same position as cmb_in_0;
    ''' for example, index 2 in cmb_in_0 sets index 2 in every visible one. An index of -1 in
    ''' cmb_in_0 clears the others' selection. A target with fewer items than that index throws,
    ''' since ComboBox.SelectedIndex rejects positions past its item count.
    ''' </summary>
    Public Sub copia_tip_in()
        ' Hidden combo boxes are skipped and keep whatever selection they had. cmb_in_0 itself is
        ' read whether or not it is visible.
        If cmb_in_1.Visible Then
            cmb_in_1.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_2.Visible Then
            cmb_in_2.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_3.Visible Then
            cmb_in_3.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_4.Visible Then
            cmb_in_4.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_5.Visible Then
            cmb_in_5.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_6.Visible Then
            cmb_in_6.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_7.Visible Then
            cmb_in_7.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_8.Visible Then
            cmb_in_8.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_9.Visible Then
            cmb_in_9.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_10.Visible Then
            cmb_in_10.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_11.Visible Then
            cmb_in_11.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_12.Visible Then
            cmb_in_12.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_13.Visible Then
            cmb_in_13.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_14.Visible Then
            cmb_in_14.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_15.Visible Then
            cmb_in_15.SelectedIndex = cmb_in_0.SelectedIndex
        End If

        If cmb_in_16.Visible Then
            cmb_in_16.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_17.Visible Then
            cmb_in_17.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_18.Visible Then
            cmb_in_18.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_19.Visible Then
            cmb_in_19.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_20.Visible Then
            cmb_in_20.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_21.Visible Then
            cmb_in_21.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_22.Visible Then
            cmb_in_22.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_23.Visible Then
            cmb_in_23.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_24.Visible Then
            cmb_in_24.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_25.Visible Then
            cmb_in_25.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_26.Visible Then
            cmb_in_26.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_27.Visible Then
            cmb_in_27.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_28.Visible Then
            cmb_in_28.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_29.Visible Then
            cmb_in_29.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        If cmb_in_30.Visible Then
            cmb_in_30.SelectedIndex = cmb_in_0.SelectedIndex
        End If
        ' Index 31 is the last control of each set, matching the upper limit of 32 rows checked in
        ' btn_set_Click.
        If cmb_in_31.Visible Then
            cmb_in_31.SelectedIndex = cmb_in_0.SelectedIndex
        End If
    End Sub
#End Region


    Private Sub btn_set_same_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set_same.Click
        copia_tip_in()
    End Sub

    ''' <summary>
    ''' Val reads only the leading number of the text, so "12abc" gives 12 and passes. Empty or
    ''' non-numeric text gives 0.
    ''' </summary>
    Private Sub btn_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set.Click

        'start = cursore da dove partire
        'number = numero di pin da gestire

        If Val(TextBox_number.Text) <= 0 Then
            ' A count of 0 or less, including empty or non-numeric text, shows resource text 465.
            MessageBox.Show(GetResource("465"))
            ' Leaving here skips the reset below, so the panel stays exactly as the previous set
            ' left it.
            Exit Sub
        End If

        ' The limit equals the number of controls in each set, indices 0 to 31; a count of 33
        ' shows resource text 466 and also leaves the panel untouched.
        If Val(TextBox_number.Text) > 32 Then
            MessageBox.Show(GetResource("466"))
            Exit Sub
        End If

        ' Hiding and blanking every row first means a row shown by an earlier, larger count does
        ' not stay visible when the new count is smaller, unless imposta_Panel_multi_03_04 shows
        ' it again.
        resetta_Panel_multi_03_04()
        ' The start text is not checked, so non-numeric text arrives as 0. The count here is above
        ' 0 and at most 32, so CByte cannot overflow.
        imposta_Panel_multi_03_04(CSng(Val(TextBox_start.Text)), CByte(Val(TextBox_number.Text)))
    End Sub

    Public Sub resetta_Panel_multi_03_04()
        Label26.Visible = False
        Label27.Visible = False
        Label28.Visible = False
        Label29.Visible = False
        Label30.Visible = False
        Label31.Visible = False
        Label32.Visible = False
        Label33.Visible = False
        Label34.Visible = False
        Label35.Visible = False
        Label36.Visible = False
        Label37.Visible = False
        Label38.Visible = False
        Label39.Visible = False
        Label40.Visible = False
        Label41.Visible = False
        Label42.Visible = False
        Label43.Visible = False
        Label44.Visible = False
        Label45.Visible = False
        Label46.Visible = False
        Label47.Visible = False
        Label48.Visible = False
        Label49.Visible = False
        Label50.Visible = False
        Label51.Visible = False
        Label52.Visible = False
        Label53.Visible = False
        Label54.Visible = False
        Label55.Visible = False
        Label56.Visible = False
        Label57.Visible = False

        ' Text boxes are only hidden; their text is kept and appears again unchanged when the box
        ' is made visible.
        Txt_data_0.Visible = False
        Txt_data_1.Visible = False
        Txt_data_2.Visible = False
        Txt_data_3.Visible = False
        Txt_data_4.Visible = False
        Txt_data_5.Visible = False
        Txt_data_6.Visible = False
        Txt_data_7.Visible = False
        Txt_data_8.Visible = False
        Txt_data_9.Visible = False
        Txt_data_10.Visible = False
        Txt_data_11.Visible = False
        Txt_data_12.Visible = False
        Txt_data_13.Visible = False
        Txt_data_14.Visible = False
        Txt_data_15.Visible = False
        Txt_data_16.Visible = False
        Txt_data_17.Visible = False
        Txt_data_18.Visible = False
        Txt_data_19.Visible = False
        Txt_data_20.Visible = False
        Txt_data_21.Visible = False
        Txt_data_22.Visible = False
        Txt_data_23.Visible = False
        Txt_data_24.Visible = False
        Txt_data_25.Visible = False
        Txt_data_26.Visible = False
        Txt_data_27.Visible = False
        Txt_data_28.Visible = False
        Txt_data_29.Visible = False
        Txt_data_30.Visible = False
        Txt_data_31.Visible = False

        ' cmb_in_0 is hidden too, and every combo box keeps its selection. Right after this reset
        ' no combo box is visible, so copia_tip_in would change none of them.
        cmb_in_0.Visible = False
        cmb_in_1.Visible = False
        cmb_in_2.Visible = False
        cmb_in_3.Visible = False
        cmb_in_4.Visible = False
        cmb_in_5.Visible = False
        cmb_in_6.Visible = False
        cmb_in_7.Visible = False
        cmb_in_8.Visible = False
        cmb_in_9.Visible = False
        cmb_in_10.Visible = False
        cmb_in_11.Visible = False
        cmb_in_12.Visible = False
        cmb_in_13.Visible = False
        cmb_in_14.Visible = False
        cmb_in_15.Visible = False
        cmb_in_16.Visible = False
        cmb_in_17.Visible = False
        cmb_in_18.Visible = False
        cmb_in_19.Visible = False
        cmb_in_20.Visible = False
        cmb_in_21.Visible = False
        cmb_in_22.Visible = False
        cmb_in_23.Visible = False
        cmb_in_24.Visible = False
        cmb_in_25.Visible = False
        cmb_in_26.Visible = False
        cmb_in_27.Visible = False
        cmb_in_28.Visible = False
        cmb_in_29.Visible = False
        cmb_in_30.Visible = False
        cmb_in_31.Visible = False

        ' Label captions are blanked as well as hidden, so a label made visible again shows
        ' nothing until its Text is set.
        Label26.Text = ""
        Label27.Text = ""
        Label28.Text = ""
        Label29.Text = ""
        Label30.Text = ""
        Label31.Text = ""
        Label32.Text = ""
        Label33.Text = ""
        Label34.Text = ""
        Label35.Text = ""
        Label36.Text = ""
        Label37.Text = ""
        Label38.Text = ""
        Label39.Text = ""
        Label40.Text = ""
        Label41.Text = ""
        Label42.Text = ""
        Label43.Text = ""
        Label44.Text = ""
        Label45.Text = ""
        Label46.Text = ""
        Label47.Text = ""
        Label48.Text = ""
        Label49.Text = ""
        Label50.Text = ""
        Label51.Text = ""
        Label52.Text = ""
        Label53.Text = ""
        Label54.Text = ""
        Label55.Text = ""
        Label56.Text = ""
        Label57.Text = ""
    End Sub
End Class
