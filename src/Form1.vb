''' <summary>
''' A salary tax calculator form. The two text-change handlers force the salary and child-count
''' boxes back to 0 whenever their text is not numeric. The status-change handler turns the children
''' box and the CobCasePair combo on or off to match the chosen social status. The calculate click
''' reads all of these controls and works out Taxable in the shared field. It starts from 90% of the
''' salary, subtracts an allowance chosen by gender, social status and CobCasePair, and subtracts a
''' per-child amount. It then applies a four-bracket progressive rate and writes the result to
''' Txttax.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Overwritten on every calculate click. If a click stops at a selection message, the field
    ''' keeps the 90% figure with no allowances subtracted.
    ''' </summary>
    Public Taxable As Double

    Private Sub TxtNominalSalary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNominalSalary.TextChanged
        If Not IsNumeric(TxtNominalSalary.Text) Then
            MsgBox("يجب ادخال قيمة رقمية", MsgBoxStyle.Critical, "تنبيه")
            ' Setting Text here raises TextChanged again. The value 0 is numeric, so it stops
            ' after one pass. An emptied box also counts as non-numeric and triggers the message.
            TxtNominalSalary.Text = 0
            ' Focus sends the user straight back to the box that was reset.
            TxtNominalSalary.Focus()
        End If
    End Sub

    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        ' End stops the application at once, without running any further form-closing code.
        If MsgBox("هل انت متأكد من الخروج ؟", MsgBoxStyle.YesNo, "تنبيه") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Private Sub TxtChildren_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtChildren.TextChanged
        If Not IsNumeric(TxtChildren.Text) Then
            MsgBox("يجب ادخال قيمة رقمية", MsgBoxStyle.Critical, "تنبيه")
            TxtChildren.Text = 0
            TxtChildren.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Branches by gender, then social status, then CobCasePair. Each leaf subtracts one allowance
    ''' plus 20833 per child and then applies the same bracket ladder. A selection that matches no
    ''' branch only shows a message, so Txttax keeps the result of the previous click.
    ''' </summary>
    Private Sub ButTaxExpense_Click(sender As System.Object, e As System.EventArgs) Handles ButTaxExpense.Click
        ' A zero or empty salary counts as not entered. The box starts empty, and its
        ' TextChanged handler runs only once something is typed.
        If Val(TxtNominalSalary.Text) <> 0 Then
            ' Taxable starts as 90% of the nominal salary and is recomputed on every click, so
            ' nothing carries over between calculations. For example, a salary of 1,000,000 gives
            ' 900,000 before allowances.
            Taxable = CDbl(TxtNominalSalary.Text) * 0.9
            ' These comparisons must match the designer Items strings exactly, or no branch is
            ' taken and only the error message shows.
            If CobGender.SelectedItem = "ذكر" Then
                ' Single, divorced and widowed share the 260417 allowance for a male. A single
                ' male's child count has already been forced to 0 by the status handler.
                If CobSocialstatus.SelectedItem = "اعزب" Or CobSocialstatus.SelectedItem = "مطلق" Or CobSocialstatus.SelectedItem = "ارمل" Then
                    ' Each child lowers Taxable by 20833. With 900,000, no children and this
                    ' 260417 allowance, 639,583 reaches the top bracket.
                    Taxable = Taxable - 260417 - (Val(TxtChildren.Text) * 20833)
                    ' The brackets are tested from the top down, so the first match wins. Each
                    ' fixed amount is the tax already due below that bracket's floor, rounded:
                    ' 20833 × 0.03 ≈ 625, 625 + 20834 × 0.05 ≈ 1667, and 1667 + 41666 × 0.1 ≈
                    ' 5833. For example, Taxable 100,000 gives (100000 − 83333) × 0.15 + 5833 =
                    ' 8333.05.
                    If Taxable >= 83333 Then
                        ' The Double is turned into text with no rounding. Continuing the example
                        ' above, Taxable 639583 gives (639583 − 83333) × 0.15 + 5833 = 89270.5.
                        Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                    ElseIf Taxable < 83333 And Taxable >= 41667 Then
                        ' For example, Taxable 50,000 gives (50000 − 41667) × 0.1 + 1667 = 2500.3.
                        Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                    ElseIf Taxable < 41667 And Taxable >= 20833 Then
                        Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                    ElseIf Taxable < 20833 And Taxable >= 0 Then
                        ' A Taxable of exactly 0 lands here and yields 0.
                        Txttax.Text = (Taxable * 0.03)
                    ElseIf Taxable < 0 Then
                        ' Allowances larger than 90% of the salary leave Taxable negative, and the
                        ' tax shown is 0.
                        Txttax.Text = 0
                    End If
                ElseIf CobSocialstatus.SelectedItem = "متزوج" Then
                    ' A married male whose spouse is in this category gets the same 260417 as a
                    ' single male.
                    If CobCasePair.SelectedItem = "موظف/موظفة" Then
                        Taxable = Taxable - 260417 - (Val(TxtChildren.Text) * 20833)
                        If Taxable >= 83333 Then
                            Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                        ElseIf Taxable < 83333 And Taxable >= 41667 Then
                            Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                        ElseIf Taxable < 41667 And Taxable >= 20833 Then
                            Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                        ElseIf Taxable < 20833 And Taxable >= 0 Then
                            Txttax.Text = (Taxable * 0.03)
                        ElseIf Taxable < 0 Then
                            Txttax.Text = 0
                        End If
                    ElseIf CobCasePair.SelectedItem = "كاسب/ربة بيت" Or CobCasePair.SelectedItem = "عاطل" Or CobCasePair.SelectedItem = "متقاعد" Or CobCasePair.SelectedItem = "عاجز" Then
                        ' The four other spouse categories raise the allowance to 468750. For
                        ' example, a salary of 600,000 gives 540000 − 468750 = 71250, which falls
                        ' in the 10% bracket: (71250 − 41667) × 0.1 + 1667 = 4625.3.
                        Taxable = Taxable - 468750 - (Val(TxtChildren.Text) * 20833)
                        If Taxable >= 83333 Then
                            Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                        ElseIf Taxable < 83333 And Taxable >= 41667 Then
                            Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                        ElseIf Taxable < 41667 And Taxable >= 20833 Then
                            Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                        ElseIf Taxable < 20833 And Taxable >= 0 Then
                            Txttax.Text = (Taxable * 0.03)
                        ElseIf Taxable < 0 Then
                            Txttax.Text = 0
                        End If
                    Else
                        ' Reached when no listed spouse category is selected. The combo may still
                        ' hold an earlier choice, since disabling it does not clear it.
                        MsgBox("يجب اختيار حالة الزوج", MsgBoxStyle.Critical, "تنبيه")
                    End If
                Else
                    MsgBox("يجب اختيار الحالة الاجتماعية للموظف", MsgBoxStyle.Critical, "تنبيه")
                End If
            ElseIf CobGender.SelectedItem = "انثى" Then
                ' Only a single female gets 260417 here; divorced and widowed are split out below.
                If CobSocialstatus.SelectedItem = "اعزب" Then
                    Taxable = Taxable - 260417 - (Val(TxtChildren.Text) * 20833)
                    If Taxable >= 83333 Then
                        Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                    ElseIf Taxable < 83333 And Taxable >= 41667 Then
                        Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                    ElseIf Taxable < 41667 And Taxable >= 20833 Then
                        Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                    ElseIf Taxable < 20833 And Taxable >= 0 Then
                        Txttax.Text = (Taxable * 0.03)
                    ElseIf Taxable < 0 Then
                        Txttax.Text = 0
                    End If
                ElseIf CobSocialstatus.SelectedItem = "مطلق" Or CobSocialstatus.SelectedItem = "ارمل" Then
                    ' For a female employee, divorced and widowed get 333333, while single gets
                    ' 260417.
                    Taxable = Taxable - 333333 - (Val(TxtChildren.Text) * 20833)
                    ' For example, a salary of 500,000 with one child gives 450000 − 333333 −
                    ' 20833 = 95834, and (95834 − 83333) × 0.15 + 5833 = 7708.15.
                    If Taxable >= 83333 Then
                        Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                    ElseIf Taxable < 83333 And Taxable >= 41667 Then
                        Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                    ElseIf Taxable < 41667 And Taxable >= 20833 Then
                        Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                    ElseIf Taxable < 20833 And Taxable >= 0 Then
                        Txttax.Text = (Taxable * 0.03)
                    ElseIf Taxable < 0 Then
                        Txttax.Text = 0
                    End If
                ElseIf CobSocialstatus.SelectedItem = "متزوج" Then
                    If CobCasePair.SelectedItem = "موظف/موظفة" Then
                        Taxable = Taxable - 260417 - (Val(TxtChildren.Text) * 20833)
                        If Taxable >= 83333 Then
                            Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                        ElseIf Taxable < 83333 And Taxable >= 41667 Then
                            Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                        ElseIf Taxable < 41667 And Taxable >= 20833 Then
                            Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                        ElseIf Taxable < 20833 And Taxable >= 0 Then
                            Txttax.Text = (Taxable * 0.03)
                        ElseIf Taxable < 0 Then
                            Txttax.Text = 0
                        End If
                    ElseIf CobCasePair.SelectedItem = "كاسب/ربة بيت" Or CobCasePair.SelectedItem = "عاطل" Or CobCasePair.SelectedItem = "متقاعد" Then
                        ' Unlike the male branch, this group leaves out the last spouse category,
                        ' which gets its own larger allowance below.
                        Taxable = Taxable - 468750 - (Val(TxtChildren.Text) * 20833)
                        If Taxable >= 83333 Then
                            Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                        ElseIf Taxable < 83333 And Taxable >= 41667 Then
                            Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                        ElseIf Taxable < 41667 And Taxable >= 20833 Then
                            Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                        ElseIf Taxable < 20833 And Taxable >= 0 Then
                            Txttax.Text = (Taxable * 0.03)
                        ElseIf Taxable < 0 Then
                            Txttax.Text = 0
                        End If
                    ElseIf CobCasePair.SelectedItem = "عاجز" Then
                        ' A female whose spouse is in this category gets 520833, while the male
                        ' branch puts the same category in the 468750 group.
                        Taxable = Taxable - 520833 - (Val(TxtChildren.Text) * 20833)
                        If Taxable >= 83333 Then
                            Txttax.Text = ((Taxable - 83333) * 0.15) + 5833
                        ElseIf Taxable < 83333 And Taxable >= 41667 Then
                            Txttax.Text = ((Taxable - 41667) * 0.1) + 1667
                        ElseIf Taxable < 41667 And Taxable >= 20833 Then
                            Txttax.Text = ((Taxable - 20833) * 0.05) + 625
                        ElseIf Taxable < 20833 And Taxable >= 0 Then
                            Txttax.Text = (Taxable * 0.03)
                        ElseIf Taxable < 0 Then
                            Txttax.Text = 0
                        End If
                    Else
                        ' Same message as the male branch, shown when CobCasePair matches none of
                        ' the four tested values.
                        MsgBox("يجب اختيار حالة الزوج", MsgBoxStyle.Critical, "تنبيه")
                    End If
                Else
                    MsgBox("يجب اختيار الحالة الاجتماعية للموظف", MsgBoxStyle.Critical, "تنبيه")
                End If
            Else
                ' Shown when CobGender holds neither of the two compared strings, including when
                ' nothing is selected.
                MsgBox("اختيار الجنس", MsgBoxStyle.Critical, "تنبيه")
            End If
        Else
            ' Checked before anything else, so an empty salary box reports only this message even
            ' if the combos are also unset.
            MsgBox("يجب ادخل الراتب الاسمي", MsgBoxStyle.Critical, "تنبيه")
        End If
    End Sub

    ''' <summary>
    ''' Runs on every status change, so the children box and CobCasePair always reflect the current
    ''' status before a calculation.
    ''' </summary>
    Private Sub CobSocialstatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobSocialstatus.SelectedIndexChanged
        ' Children can be entered only for married, divorced or widowed. Otherwise the box is
        ' reset to 0, so no child allowance applies.
        If CobSocialstatus.SelectedItem = "متزوج" Or CobSocialstatus.SelectedItem = "مطلق" Or CobSocialstatus.SelectedItem = "ارمل" Then
            TxtChildren.Enabled = True
        Else
            ' Setting the text before disabling the box means a stale child count cannot lower
            ' Taxable for a status that allows no children.
            TxtChildren.Text = 0
            TxtChildren.Enabled = False
        End If
        ' Disabling the box keeps its old selection. The calculation reads it only under the
        ' married branch.
        If CobSocialstatus.SelectedItem = "متزوج" Then
            ' CobCasePair is read only inside the married branches of the calculation, which
            ' matches the one status that enables it here.
            CobCasePair.Enabled = True
        Else
            CobCasePair.Enabled = False
        End If
    End Sub
End Class
