' Recomputes derived laboratory results in grid dgv2 each time a cell edit ends, where column 9 of
' a row holds a test code and column 4 its result. The handler makes a fixed series of passes over
' all rows. Read passes copy input results into local Decimal variables, and write passes
' overwrite the result cell of rows whose code names a derived value, such as blood indices, lipid
' ratios, renal ratios, estimated glucose, protein and bilirubin differences and ESR figures.
' Locals keep their values from one pass to the next, and where one loop both reads and writes, an
' input row must lie above its derived row to be current. Option Compare Text makes every code
' comparison ignore case.
Option Compare Text
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Imports System.IO.Ports


Imports System.Data.SQLite


Imports System.Management
Imports ThoughtWorks.QRCode
Imports ThoughtWorks.QRCode.Codec
Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigning Cell.Value from code does not put the cell into edit mode, so the writes below do
    ''' not raise this event again.
    ''' </summary>
    Private Sub dgv2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv2.CellEndEdit

        ' With no rows, nothing runs and cbformula keeps its current visibility.
        If dgv2.RowCount <> 0 Then
            ' Every input starts at Decimal zero. A code missing from the grid therefore enters
            ' its formulas as 0: divisions by it throw, while sums and products still write a
            ' value.
            Dim dr As DataGridViewRow
            Dim baso As Decimal
            Dim UREA As Decimal
            Dim CREAT As Decimal
            Dim HBA1C As Decimal
            Dim hb1 As Decimal
            Dim BUN1 As Decimal
            Dim FT4 As Decimal
            Dim FT3 As Decimal
            Dim ISI As Decimal
            Dim ESR1 As Decimal
            Dim ESR2 As Decimal
            Dim Totpro As Decimal
            Dim dirbili As Decimal
            Dim albu As Decimal
            Dim totbili As Decimal
            Dim lym As Decimal
            Dim mono As Decimal
            Dim RBC As Decimal
            Dim HCT As Decimal
            Dim WBC1 As Decimal
            Dim neutro As Decimal
            Dim totcho As Decimal
            ' Division between two Decimal locals stays Decimal, while a product with a Double
            ' literal such as 6.86, 2.14 or 28.7 becomes Double before Math.Round.
            Dim LDL, HDL As Decimal
            Dim Trigly As Decimal
            Try
                ' Visible takes an Integer here, where 0 converts to False and 1 to True.
                cbformula.Visible = 0
                For Each dr In dgv2.Rows
                    ' A checked cbformula skips every row, so each pass still walks the grid but
                    ' changes nothing.
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        ' A failure here, such as a zero Decimal divisor or a result that is not
                        ' a number, leaves just that row unchanged, and the loop moves on to the
                        ' next row.
                        Try
                            If dr.Cells(9).Value = "hb" Then
                                hb1 = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "rbc" Then
                                RBC = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "hct" Then
                                HCT = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "wbc" Then
                                WBC1 = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "neutro" Then
                                neutro = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "lymp" Then
                                lym = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "mono" Then
                                mono = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "baso" Then
                                baso = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next


                ' All inputs were gathered in the previous loop, so the order of rows does not
                ' matter in this write pass.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            ' The last pass recomputes hbper from the same hb with 6.9 and
                            ' replaces this value. For example, hb 14 gives 96.04, which rounds to
                            ' 96 here, and 96.6, which rounds to 97 there.
                            If dr.Cells(9).Value = "hbper" Then
                                dr.Cells(4).Value = Math.Round((hb1 * 6.86), 0)
                            End If
                            If dr.Cells(9).Value = "mcv" Then
                                ' Example: HCT 42 and RBC 4.8 give 420 / 4.8 = 87.5.
                                dr.Cells(4).Value = Math.Round((HCT * 10) / RBC, 1)
                            End If
                            If dr.Cells(9).Value = "mch" Then
                                ' Example: hb 14 and RBC 4.8 give 140 / 4.8 = 29.17, rounded to
                                ' 29.2.
                                dr.Cells(4).Value = Math.Round((hb1 * 10) / RBC, 1)
                            End If
                            If dr.Cells(9).Value = "mchc" Then
                                ' Example: hb 14 and HCT 42 give 1400 / 42 = 33.33, rounded to
                                ' 33.3.
                                dr.Cells(4).Value = Math.Round((hb1 * 100) / HCT, 1)
                            End If
                            If dr.Cells(9).Value = "eosino" Then
                                ' Math.Round keeps one decimal, but the Integer assignment rounds
                                ' again to a whole number, half to even, and D2 pads it to two
                                ' digits. For example, 60 + 30 + 5 + 1 = 96 leaves 4, shown as
                                ' "04".
                                Dim x As Integer = Math.Round(100 - (neutro + lym + mono + baso), 1)
                                dr.Cells(4).Value = x.ToString("D2")
                            End If


                            If dr.Cells(9).Value = "absneut" Then
                                ' Example: WBC 8000 with neutro 60 gives 4800, then 4.8.
                                dr.Cells(4).Value = Math.Round((WBC1 * neutro / 100) / 1000, 1)
                            End If
                            If dr.Cells(9).Value = "abslymp" Then
                                dr.Cells(4).Value = Math.Round((WBC1 * lym / 100) / 1000, 1)
                            End If
                            If dr.Cells(9).Value = "absmono" Then
                                dr.Cells(4).Value = Math.Round((WBC1 * mono / 100) / 1000, 1)
                            End If
                            If dr.Cells(9).Value = "abseosin" Then
                                ' Uses the same remainder as eosino, unrounded: WBC 8000 with a
                                ' remainder of 4 gives 320, then 0.3.
                                dr.Cells(4).Value = Math.Round(((WBC1 * (100 - (neutro + lym + mono + baso)) / 100) / 1000), 1)
                            End If
                            If dr.Cells(9).Value = "absbaso" Then
                                dr.Cells(4).Value = Math.Round(((WBC1 * baso / 100) / 1000), 1)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next

                ' This assignment does not depend on Checked, so the box is shown after every edit
                ' on a grid with rows.
                cbformula.Visible = 1
                ' The previous write pass changed only derived rows, so this pass reads the same
                ' cells as the first one.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "wbc" Then
                                WBC1 = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "neutro" Then
                                neutro = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "lymp" Then
                                lym = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "mono" Then
                                mono = Convert.ToDouble(dr.Cells(4).Value)
                            ElseIf dr.Cells(9).Value = "baso" Then
                                baso = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next

                ' Uses the same formulas as the first write pass, applied to the locals just read.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "eosino" Then
                                Dim x As Integer = Math.Round(100 - (neutro + lym + mono + baso), 1)
                                dr.Cells(4).Value = x.ToString("D2")
                            End If

                            If dr.Cells(9).Value = "absneut" Then
                                dr.Cells(4).Value = Math.Round((WBC1 * neutro / 100) / 1000, 1)
                            End If
                            If dr.Cells(9).Value = "abslymp" Then
                                dr.Cells(4).Value = Math.Round((WBC1 * lym / 100) / 1000, 1)
                            End If
                            If dr.Cells(9).Value = "absmono" Then
                                dr.Cells(4).Value = Math.Round((WBC1 * mono / 100) / 1000, 1)
                            End If
                            If dr.Cells(9).Value = "abseosin" Then
                                dr.Cells(4).Value = Math.Round(((WBC1 * (100 - (neutro + lym + mono + baso)) / 100) / 1000), 1)
                            End If
                            If dr.Cells(9).Value = "absbaso" Then
                                dr.Cells(4).Value = Math.Round(((WBC1 * baso / 100) / 1000), 1)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next

                cbformula.Visible = 1
                ' Reads and writes share one loop, so an ldlcho row above the hdlcho row computes
                ' with HDL still 0.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "totcho" Then
                                totcho = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "trigly" Then
                                Trigly = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "hdlcho" Then
                                HDL = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "ldlcho" Then
                                ' Example: 200 - (50 + 150 / 5) = 120. The rounded cell is read
                                ' back into LDL for the ratio rows below it.
                                dr.Cells(4).Value = Math.Round((totcho - (HDL + Trigly / 5)), 2)
                                LDL = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "vldl" Then
                                ' Example: 150 / 5 gives 30.
                                dr.Cells(4).Value = Math.Round((Trigly / 5), 2)
                            End If

                            ' Example: 200 / 50 gives 4.
                            If dr.Cells(9).Value = "chohdlr" Then
                                ' HDL and LDL are Decimal, so a zero divisor raises
                                ' DivideByZeroException and leaves the cell unchanged.
                                dr.Cells(4).Value = Math.Round((totcho / HDL), 2)
                            End If
                            If dr.Cells(9).Value = "ldlhdlr" Then
                                ' Example: 120 / 50 gives 2.4. LDL stays 0 unless an ldlcho row
                                ' lies above.
                                dr.Cells(4).Value = Math.Round((LDL / HDL), 2)
                            End If
                            If dr.Cells(9).Value = "hdlldlr" Then
                                ' Example: 50 / 120 gives 0.4167, rounded to 0.42.
                                dr.Cells(4).Value = Math.Round((HDL / LDL), 2)
                            End If
                            If dr.Cells(9).Value = "nonhdl" Then
                                ' Example: 200 - 50 gives 150.
                                dr.Cells(4).Value = Math.Round((totcho - HDL), 2)
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Next

                cbformula.Visible = 1
                ' Reading and writing share one loop here, so urea and creat rows must lie above
                ' bun, buncr and urcr.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "urea" Then
                                UREA = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "creat" Then
                                CREAT = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "bun" Then
                                ' Dividing by the Double literal 2.14 gives a Double, so urea 42.8
                                ' gives 20.0. BUN1 keeps the same rounded value, converted to
                                ' Decimal.
                                dr.Cells(4).Value = Math.Round((UREA / 2.14), 1)
                                BUN1 = Math.Round(UREA / 2.14, 1)
                            End If
                            If dr.Cells(9).Value = "buncr" Then
                                ' BUN1 stays 0 when no bun row precedes this row, which gives 0
                                ' for any nonzero creat. Example: 20 / 1.0 gives 20.
                                dr.Cells(4).Value = Math.Round((BUN1 / CREAT), 1)
                            End If

                            If dr.Cells(9).Value = "urcr" Then
                                ' Example: 42.8 / 1.0 gives 42.8.
                                dr.Cells(4).Value = Math.Round((UREA / CREAT), 2)
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Next

                cbformula.Visible = 1
                ' The hba1c row must lie above the eag row.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "hba1c" Then
                                HBA1C = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "eag" Then
                                ' Example: HbA1c 7 gives 200.9 - 46.7 = 154.2. With no hba1c read,
                                ' the cell gets -46.7.
                                dr.Cells(4).Value = Math.Round((28.7 * HBA1C) - 46.7, 2)

                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Next

                cbformula.Visible = 1
                ' Reads sv, nv and isi into FT4, FT3 and ISI in their own pass, so the next loop
                ' finds them whatever the row order.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "sv" Then
                                FT4 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "nv" Then
                                FT3 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "isi" Then
                                ISI = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Next

                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try

                            If dr.Cells(9).Value = "ratio" Then
                                ' Example: sv 14 and nv 12 give 1.1667, rounded to 1.17.
                                dr.Cells(4).Value = Math.Round((FT4 / FT3), 2)
                            End If
                            If dr.Cells(9).Value = "index" Then
                                ' Example: 12 / 14 * 100 gives 85.71.
                                dr.Cells(4).Value = Math.Round(((FT3 / FT4) * 100), 2)
                            End If
                            If dr.Cells(9).Value = "inr" Then
                                ' The ratio is Decimal, and ^ raises it to ISI as a Double.
                                ' Example: 14 / 12 with isi 1.0 gives 1.17. With no isi row, ISI
                                ' stays 0 and the cell gets 1.
                                dr.Cells(4).Value = Math.Round(((FT4 / FT3) ^ ISI), 2)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next


                cbformula.Visible = 1
                ' Reads bilirubin and protein inputs in their own pass, so the next loop can
                ' derive from them in any row order.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "totbili" Then
                                totbili = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "dirbili" Then
                                dirbili = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "totpro" Then
                                Totpro = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "albu" Then
                                albu = Convert.ToDouble(dr.Cells(4).Value)
                            End If

                        Catch ex As Exception

                        End Try

                    End If
                Next
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try

                            If dr.Cells(9).Value = "indbili" Then
                                ' Example: total 1.2 and direct 0.3 give 0.9.
                                dr.Cells(4).Value = Math.Round((totbili - dirbili), 2)
                            End If


                            If dr.Cells(9).Value = "glub" Then
                                ' Example: total protein 7.0 and albumin 4.0 give 3.0.
                                dr.Cells(4).Value = Math.Round((Totpro - albu), 2)
                            End If
                            If dr.Cells(9).Value = "agratio" Then
                                ' Example: 4.0 / 3.0 gives 1.33. Equal totpro and albu leave a
                                ' Decimal zero divisor.
                                dr.Cells(4).Value = Math.Round((albu / (Totpro - albu)), 2)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next


                cbformula.Visible = 1
                ' Reads the same totpro and albu cells as before, so the next loop gives glub the
                ' same value again.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try

                            If dr.Cells(9).Value = "totpro" Then
                                Totpro = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "albu" Then
                                albu = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "glub" Then
                                dr.Cells(4).Value = Math.Round((Totpro - albu), 2)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next


                cbformula.Visible = 1
                ' Reads and writes in one loop. A dirbili row below indbili is still covered,
                ' because the earlier read pass already filled these locals from the same cells.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try

                            If dr.Cells(9).Value = "totbili" Then
                                totbili = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "dirbili" Then
                                dirbili = Convert.ToDouble(dr.Cells(4).Value)
                            End If

                            If dr.Cells(9).Value = "indbili" Then
                                dr.Cells(4).Value = Math.Round((totbili - dirbili), 2)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next


                cbformula.Visible = 1
                ' ESR1 and ESR2 are shared with the esr1/esr2 pass below. Without esr1 or esr2
                ' rows, the values read here stay in place for esravg.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "one" Then
                                ESR1 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "two" Then
                                ESR2 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "one:two" Then
                                ' Example: one 10 and two 20 give 0.5. Both rows must lie above
                                ' one:two.
                                dr.Cells(4).Value = Math.Round(ESR1 / ESR2, 2)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next


                cbformula.Visible = 1
                ' FT3 and FT4 are the same locals filled from nv and sv, so without a three or
                ' four row the earlier value is used for three:four.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "three" Then
                                FT3 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "four" Then
                                FT4 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "three:four" Then
                                ' Example: three 12 and four 14 give 0.857, rounded to 0.86.
                                dr.Cells(4).Value = Math.Round(FT3 / FT4, 2)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next

                cbformula.Visible = 1
                ' One loop again, so esr1 and esr2 rows must lie above esravg to be current.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "esr1" Then
                                ESR1 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "esr2" Then
                                ESR2 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "esravg" Then
                                ' Traced as written: esr1 10 and esr2 20 give (10 + 20 / 2) / 2 =
                                ' 10.
                                dr.Cells(4).Value = Math.Round((ESR1 + (ESR2 / 2)) / 2, 2)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next

                cbformula.Visible = 1
                ' Final pass: reads hb and writes hbper with the factor 6.9, replacing the value
                ' written in the first write pass.
                For Each dr In dgv2.Rows
                    If Not cbformula.Checked Then


                        cbformula.Visible = 1
                        Try
                            If dr.Cells(9).Value = "hb" Then
                                hb1 = Convert.ToDouble(dr.Cells(4).Value)
                            End If
                            If dr.Cells(9).Value = "hbper" Then
                                ' Example: hb 14 gives 96.6, rounded to 97. Math.Round with 0
                                ' digits rounds an exact half to the even number.
                                dr.Cells(4).Value = Math.Round((hb1 * 6.9), 0)
                            End If

                        Catch ex As Exception

                        End Try
                    End If
                Next

            Catch ex As Exception


            End Try
        End If
    End Sub


End Class
