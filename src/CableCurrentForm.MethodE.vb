' Computes a cable's allowable current from the selections on the form and shows it as a whole
' number of amperes. VypoctiE first sets the protection-device buttons from the insulation and
' cmbTO values. For insulation G it forces the material back to copper and the cross-section index
' back to 11. It then builds a text key from four code text boxes and looks up a base current in a
' fixed table. The arrangement and environment inputs go to the CableCalculation object, whose
' CorrectionFactor is read after each of two calls, and the rounded product is written to
' AllowableCurrentLabel.
Partial Public Class CableCurrentForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the base current for the chosen material, insulation, number of loaded conductors
    ''' and cross-section index. It multiplies that by the arrangement and ambient-temperature
    ''' factors and shows the whole-ampere result. It also enables or disables the protection-device
    ''' buttons and cmdVykon for the selected insulation.
    ''' </summary>
    Private Sub VypoctiE()
        Try
            Dim IzKat As Integer
            Dim inKodIz As String
            ' Iz holds the base current from the table, kp the arrangement factor and kpr the
            ' environment factor. k0 is their combined factor kpr times kp, and IzKat is the
            ' rounded result.
            Dim k0 As Single
            Dim kpr As Single
            Dim kp As Single
            Dim Iz As Single
            ' Clearing the label first means a run that stops early, through the unknown-key
            ' message or the Catch block, leaves no value from an earlier selection on screen.
            AllowableCurrentLabel.Text = ""

            'Pro izolaci G lze zvolit jen měď jako materiál jader a jen do průřezu 95 mm2.
            If cmbIz.Text = "G" And 1 * cmbTO.Text < 30 Or cmbIz.Text = "XLPE" Or cmbIz.Text = "EPR" Then
                ' And binds tighter than Or, so the buttons are disabled for G with a cmbTO value
                ' below 30, and for XLPE or EPR whatever cmbTO holds. Neither operator
                ' short-circuits, so cmbTO.Text is converted to a number on every run. A
                ' non-numeric text raises an error that jumps to the Catch block before any button
                ' changes.
                cmdgG.Enabled = False
                cmdgF1.Enabled = False
                cmdgF.Enabled = False
                cmdE2733.Enabled = False
                cmdIJIT.Enabled = False
                cmdIJITM.Enabled = False
                cmdVykon.Enabled = False
            Else
                ' Every other insulation, and G with cmbTO at 30 or more, enables all seven
                ' buttons again, so their state follows the latest selection rather than an
                ' earlier one.
                cmdgG.Enabled = True
                cmdgF1.Enabled = True
                cmdgF.Enabled = True
                cmdE2733.Enabled = True
                cmdIJIT.Enabled = True
                cmdIJITM.Enabled = True
                cmdVykon.Enabled = True
            End If

            ' txtPR holds the cross-section as an index, and this code pairs index 11 with 95 mm2.
            ' The 11.5 threshold lets index 11 through and catches 12 to 16, which are pulled back
            ' to 11 before the key is built. txtPR.Text is converted to a number here even when
            ' the insulation is not G.
            If cmbIz.Text = "G" And txtPR.Text * 1 > 11.5 Then
                MsgBox("Pro izolaci G lze zvolit průřez jen do 95 mm2.", vbExclamation, "Informace")
                txtPR.Text = "11"
                CrossSectionCombo.Text = "95"
            End If

            ' Material code 1 in txtMat goes with měď. Resetting both the combo and txtMat keeps
            ' the lookup key in step with the material shown on the form.
            If cmbIz.Text = "G" And cmbMat.Text = "hliník" Then
                MsgBox("Pro izolaci G lze zvolit jen měď jako materiál jader.", vbExclamation, "Informace")
                cmbMat.Text = "měď"
                txtMat.Text = "1"
            End If

            ' The key is a plain concatenation of material, insulation, loaded-conductor and
            ' cross-section-index codes. The last part has one or two digits, so keys are four or
            ' five characters long. For example, material 1, insulation 1, code 1 and index 10
            ' give "11110", which selects 232.
            inKodIz = txtMat.Text & txtIz.Text & txtPZV.Text & txtPR.Text

            ' Within each material and insulation block the base current rises with the index.
            ' Code 2 in the third position gives a lower value than code 1 at the same index, e.g.
            ' "1111" gives 22 and "1121" gives 18. Keys with insulation code 3 appear only for
            ' material 1 and indexes 1 to 11.
            Select Case inKodIz
                Case Is = "1111"
                    Iz = 22
                Case Is = "1112"
                    Iz = 30
                Case Is = "1113"
                    Iz = 40
                Case Is = "1114"
                    Iz = 51
                Case Is = "1115"
                    Iz = 70
                Case Is = "1116"
                    Iz = 94
                Case Is = "1117"
                    Iz = 119
                Case Is = "1118"
                    Iz = 148
                Case Is = "1119"
                    Iz = 180
                Case Is = "11110"
                    Iz = 232
                Case Is = "11111"
                    Iz = 282
                Case Is = "11112"
                    Iz = 328
                Case Is = "11113"
                    Iz = 379
                Case Is = "11114"
                    Iz = 434
                Case Is = "11115"
                    Iz = 514
                Case Is = "11116"
                    Iz = 593
                Case Is = "1121"
                    Iz = 18
                Case Is = "1122"
                    Iz = 25
                Case Is = "1123"
                    Iz = 34
                Case Is = "1124"
                    Iz = 43
                Case Is = "1125"
                    Iz = 60
                Case Is = "1126"
                    Iz = 80
                Case Is = "1127"
                    Iz = 101
                Case Is = "1128"
                    Iz = 126
                Case Is = "1129"
                    Iz = 153
                Case Is = "11210"
                    Iz = 196
                Case Is = "11211"
                    Iz = 238
                Case Is = "11212"
                    Iz = 276
                Case Is = "11213"
                    Iz = 319
                Case Is = "11214"
                    Iz = 364
                Case Is = "11215"
                    Iz = 430
                Case Is = "11216"
                    Iz = 497
                Case Is = "2111"
                    Iz = 16.5
                Case Is = "2112"
                    Iz = 23
                Case Is = "2113"
                    Iz = 31
                Case Is = "2114"
                    Iz = 39
                Case Is = "2115"
                    Iz = 54
                Case Is = "2116"
                    Iz = 73
                Case Is = "2117"
                    Iz = 89
                Case Is = "2118"
                    Iz = 111
                Case Is = "2119"
                    Iz = 135
                Case Is = "21110"
                    Iz = 173
                Case Is = "21111"
                    Iz = 210
                Case Is = "21112"
                    Iz = 244
                Case Is = "21113"
                    Iz = 282
                Case Is = "21114"
                    Iz = 322
                Case Is = "21115"
                    Iz = 380
                Case Is = "21116"
                    Iz = 439
                Case Is = "2121"
                    Iz = 14
                Case Is = "2122"
                    Iz = 19
                Case Is = "2123"
                    Iz = 26
                Case Is = "2124"
                    Iz = 33
                Case Is = "2125"
                    Iz = 46
                Case Is = "2126"
                    Iz = 61
                Case Is = "2127"
                    Iz = 78
                Case Is = "2128"
                    Iz = 96
                Case Is = "2129"
                    Iz = 117
                Case Is = "21210"
                    Iz = 150
                Case Is = "21211"
                    Iz = 183
                Case Is = "21212"
                    Iz = 212
                Case Is = "21213"
                    Iz = 245
                Case Is = "21214"
                    Iz = 280
                Case Is = "21215"
                    Iz = 330
                Case Is = "21216"
                    Iz = 381
                Case Is = "1211"
                    Iz = 26
                Case Is = "1212"
                    Iz = 36
                Case Is = "1213"
                    Iz = 49
                Case Is = "1214"
                    Iz = 63
                Case Is = "1215"
                    Iz = 86
                Case Is = "1216"
                    Iz = 115
                Case Is = "1217"
                    Iz = 149
                Case Is = "1218"
                    Iz = 185
                Case Is = "1219"
                    Iz = 225
                Case Is = "12110"
                    Iz = 289
                Case Is = "12111"
                    Iz = 352
                Case Is = "12112"
                    Iz = 410
                Case Is = "12113"
                    Iz = 473
                Case Is = "12114"
                    Iz = 542
                Case Is = "12115"
                    Iz = 641
                Case Is = "12116"
                    Iz = 741
                Case Is = "1221"
                    Iz = 23
                Case Is = "1222"
                    Iz = 32
                Case Is = "1223"
                    Iz = 42
                Case Is = "1224"
                    Iz = 54
                Case Is = "1225"
                    Iz = 75
                Case Is = "1226"
                    Iz = 100
                Case Is = "1227"
                    Iz = 127
                Case Is = "1228"
                    Iz = 158
                Case Is = "1229"
                    Iz = 192
                Case Is = "12210"
                    Iz = 246
                Case Is = "12211"
                    Iz = 298
                Case Is = "12212"
                    Iz = 346
                Case Is = "12213"
                    Iz = 399
                Case Is = "12214"
                    Iz = 456
                Case Is = "12215"
                    Iz = 538
                Case Is = "12216"
                    Iz = 621
                Case Is = "2211"
                    Iz = 21
                Case Is = "2212"
                    Iz = 28
                Case Is = "2213"
                    Iz = 38
                Case Is = "2214"
                    Iz = 49
                Case Is = "2215"
                    Iz = 67
                Case Is = "2216"
                    Iz = 91
                Case Is = "2217"
                    Iz = 108
                Case Is = "2218"
                    Iz = 135
                Case Is = "2219"
                    Iz = 164
                Case Is = "22110"
                    Iz = 211
                Case Is = "22111"
                    Iz = 257
                Case Is = "22112"
                    Iz = 300
                Case Is = "22113"
                    Iz = 346
                Case Is = "22114"
                    Iz = 397
                Case Is = "22115"
                    Iz = 470
                Case Is = "22116"
                    Iz = 543
                Case Is = "2221"
                    Iz = 17.5
                Case Is = "2222"
                    Iz = 24
                Case Is = "2223"
                    Iz = 32
                Case Is = "2224"
                    Iz = 42
                Case Is = "2225"
                    Iz = 58
                Case Is = "2226"
                    Iz = 77
                Case Is = "2227"
                    Iz = 97
                Case Is = "2228"
                    Iz = 120
                Case Is = "2229"
                    Iz = 146
                Case Is = "22210"
                    Iz = 187
                Case Is = "22211"
                    Iz = 227
                Case Is = "22212"
                    Iz = 263
                Case Is = "22213"
                    Iz = 304
                Case Is = "22214"
                    Iz = 347
                Case Is = "22215"
                    Iz = 409
                Case Is = "22216"
                    Iz = 471
                Case Is = "1311"
                    Iz = 18.5
                Case Is = "1312"
                    Iz = 25
                Case Is = "1313"
                    Iz = 34
                Case Is = "1314"
                    Iz = 44
                Case Is = "1315"
                    Iz = 59
                Case Is = "1316"
                    Iz = 81
                Case Is = "1317"
                    Iz = 106
                Case Is = "1318"
                    Iz = 131
                Case Is = "1319"
                    Iz = 161
                Case Is = "13110"
                    Iz = 201
                Case Is = "13111"
                    Iz = 246
                Case Is = "1321"
                    Iz = 15.5
                Case Is = "1322"
                    Iz = 21
                Case Is = "1323"
                    Iz = 28
                Case Is = "1324"
                    Iz = 37
                Case Is = "1325"
                    Iz = 50
                Case Is = "1326"
                    Iz = 68
                Case Is = "1327"
                    Iz = 87
                Case Is = "1328"
                    Iz = 110
                Case Is = "1329"
                    Iz = 140
                Case Is = "13210"
                    Iz = 171
                Case Is = "13211"
                    Iz = 207
                ' After this message the method ends, so the label stays empty and shows no 0 A.
                Case Else
                    ' The button states set above stay in effect even though no current is
                    ' computed for this selection.
                    MsgBox("Došlo k neočekávané chybě.", vbCritical, "Chyba")
                    Exit Sub
            End Select

            ' Both group codes must be set before Usporadani runs, since that call works from them
            ' and reports its result through CorrectionFactor.
            CableCalculation.GroupCodeFirst = ArrangementCombo.Text : CableCalculation.GroupCodeSecond = cmbPoč.Text ' Vypočítáme úpravu pro uspořádání.
            CableCalculation.Usporadani()
            ' kp is copied out right away because the environment step that follows reports
            ' through the same CorrectionFactor property.
            kp = CableCalculation.CorrectionFactor

            ' The environment step takes the insulation code from txtIz and the txtTO text as its
            ' two inputs, both set before TeploVzduch is called.
            CableCalculation.CurrentValue = txtIz.Text : CableCalculation.CurrentValueSuffix = txtTO.Text ' Vypočítáme úpravu pro prostředí.
            CableCalculation.TeploVzduch()
            kpr = CableCalculation.CorrectionFactor

            ' The two factors simply multiply, e.g. kp 0.8 and kpr 0.94 give k0 0.752.
            k0 = kpr * kp
            ' Assigning the Single product to an Integer rounds to the nearest whole number, with
            ' halves going to the even neighbour. Iz 232 with k0 0.752 gives 174.464 and so 174,
            ' while 16.5 with k0 1 gives 16.
            IzKat = Iz * k0

            ' The Integer becomes text on assignment. This step runs only when the key matched and
            ' both factor calls returned without error, so the label is written only as the last
            ' step of a complete run.
            AllowableCurrentLabel.Text = IzKat

        Catch
            ' Any exception in the method lands here, including failed text-to-number conversions
            ' of cmbTO or txtPR and errors raised inside the CableCalculation calls. Err.Number is
            ' shown, and the label stays empty because it was cleared on entry and is written only
            ' at the very end.
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, vbCritical, "Chyba")
        End Try
    End Sub

End Class
