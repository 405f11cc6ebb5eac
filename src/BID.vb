''' <summary>
''' Runs a configuration window for a battery tag (BID): it shows the tag's data as read by the main
''' form frmUSB, lets the user edit name, cell count and type, nominal capacity, alarm thresholds
''' and option switches, and stages every edit straight into the shared array frmUSB.transSblock. A
''' timer drives the state: it refreshes tooltips, pauses after a write request, closes the window
''' when the tag or USB stays absent, follows the main window's position, and calls eval. On a tag's
''' first detection, eval loads the tag's values into the editors; on later passes it only refreshes
''' indicators and the charger's read-only fields. Option buttons toggle private flags and mirror
''' them as bits of transSblock(71), while ValueChanged handlers keep the other transSblock slots in
''' step with the controls. Writing only sets a mode and a request flag on frmUSB, and the helper
''' forms CVSBID, BIDhelpEN and BIDhelpDE are tracked by flags that public callbacks reset.
''' </summary>
Public Class BID
    ''' <summary>
    ''' Balloon tooltips with zero delays; their texts are assigned again on every 21st timer tick
    ''' by redefineTooltips, so a language change on frmUSB reaches this form while it is open.
    ''' </summary>
    Private toolTip3 As New System.Windows.Forms.ToolTip()
    ''' <summary>
    ''' Captured from BmanLimit at load and used as the "off" colour; LawnGreen marks an active
    ''' option and Yellow highlights the inputs the current options make relevant.
    ''' </summary>
    Dim standardbackcolor As System.Drawing.Color
    ''' <summary>
    ''' Mirrors bit &amp;H8 of transSblock(71): True means the voltage and capacity-warning editors
    ''' are manual; False means the voltage limit is derived from cell type and count and the
    ''' capacity warning is fixed at 80.
    ''' </summary>
    Dim MAN As Boolean
    ''' <summary>
    ''' Mirrors bit &amp;H1 of transSblock(71) and also selects the odd write modes (1 or 3) in
    ''' BwriteBID_Click.
    ''' </summary>
    Public CVS As Boolean
    ''' <summary>
    ''' Mirrors bit &amp;H2: True makes BOCcapa the capacity source; False locks BOCcapa and
    ''' highlights the charger's BIDcapa instead.
    ''' </summary>
    Dim IGNORE As Boolean
    ''' <summary>
    ''' Mirrors bit &amp;H4 and decides together with IGNORE whether BIDcharged is highlighted.
    ''' </summary>
    Dim AUTOCHARGE As Boolean
    ''' <summary>
    ''' Not stored as a bit; a one-shot choice that adds 2 to bidwritemode and is cleared after a
    ''' write request or when the tag is lost.
    ''' </summary>
    Dim FORMAT As Boolean
    Dim BIDreconnected As Boolean = False
    ''' <summary>
    ''' Remembers whether the tag was ok on the previous evaluation pass, so eval(True) runs only on
    ''' the transition from not found to found.
    ''' </summary>
    Dim lastBIDok As Boolean = False
    ''' <summary>
    ''' Counts timer ticks between evaluation passes; ctr2 below counts the pause after a write
    ''' request.
    ''' </summary>
    Dim ctr As UInt16 = 0
    Dim ctr2 As UInt16 = 0
    ''' <summary>
    ''' Lets Timer1_Tick move the focus to Bexit on the first evaluation pass only.
    ''' </summary>
    Dim refocused As Boolean = False
    ''' <summary>
    ''' Set when frmUSB reports a USB unplug; together with USBdisconotseenbyBID it starts the close
    ''' countdown.
    ''' </summary>
    Dim S32disconnected = False
    ''' <summary>
    ''' Set while frmUSB.BIDena is off; also starts the close countdown.
    ''' </summary>
    Dim noBID As Boolean = False
    ''' <summary>
    ''' Close countdown, counted once per tick while a close condition holds.
    ''' </summary>
    Dim showctr As UInt16 = 0
    Dim tooltipCtr As UInt16 = 0
    ''' <summary>
    ''' Counts evaluation passes between position checks.
    ''' </summary>
    Dim ctrx As UInt16
    ''' <summary>
    ''' Last frmUSB.Ploc acted on; a change against it makes the form jump to the new main-window
    ''' position.
    ''' </summary>
    Dim SavedPloc As Point
    Dim plocsaved As Boolean = False
    ''' <summary>
    ''' Public position state: BIDoutside tells whether the form was moved beyond the main window's
    ''' bounds, and BIDleft/BIDtop then hold its coordinates clamped at 0.
    ''' </summary>
    Public BIDoutside As Boolean = False
    Public BIDleft As UInt16
    Public BIDtop As UInt16
    Public BIDloc As Point
    ''' <summary>
    ''' Set by BwriteBID_Click to suspend evaluation while frmUSB handles the write.
    ''' </summary>
    Dim noEVAL As Boolean = False
    ''' <summary>
    ''' CVSBIDrunning guards against opening CVSBID twice; CVSBIDposponed records a request made
    ''' while frmUSB.CVSrunning was set, served later by the timer.
    ''' </summary>
    Dim CVSBIDrunning As Boolean = False
    Dim CVSBIDposponed = False
    ''' <summary>
    ''' Public so BIDhelpENdone and BIDhelpDEdone can clear them; while set, the timer keeps the
    ''' matching help form in front.
    ''' </summary>
    Public BIDhelpENactive As Boolean = False
    Public BIDhelpDEactive As Boolean = False
    ''' <summary>
    ''' Sets the state before any tag data arrives: the form is placed 70 pixels below frmUSB.Ploc,
    ''' tooltips get the current language, all display-only fields are disabled, and every option
    ''' gets its default. The defaults agree with transSblock(71)=2: only ignore-charger is on, so
    ''' BOCcapa is the editable capacity and limits are in automatic mode.
    ''' </summary>
    Private Sub BID_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Beep()
        '-----------------------
        Me.Location = frmUSB.Ploc      'BID Form position
        Me.Top = Me.Top + 70             'Form placement
        Me.BringToFront()
        ' 30000 ms keeps the long multi-line tooltips (Bignorecharger, Bautocharge, Bformat) up
        ' long enough to read.
        toolTip3.AutoPopDelay = 30000
        toolTip3.InitialDelay = 0
        toolTip3.ReshowDelay = 0
        toolTip3.IsBalloon = True
        toolTip3.UseFading = True
        toolTip3.ShowAlways = True
        ' Each tooltip text is chosen by frmUSB.language; any value other than "EN" gives German.
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCcellnum, "Number of cells of the battery")
        Else
            toolTip3.SetToolTip(BOCcellnum, "Anzahl der Zellen des Akkus")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCbatyp, "Cell type of the battery")
        Else
            toolTip3.SetToolTip(BOCbatyp, "Zellentyp des Akkus")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCcapa, "Nominal capacity of the battery (mAh)")
        Else
            toolTip3.SetToolTip(BOCcapa, "Nominale Kapazität des Akkus (mAh)")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCbidname, "Name of the BID (battery). <max 16 characters>")
        Else
            toolTip3.SetToolTip(BOCbidname, "Name des BID (Akkus). <maximal 16 Zeichen>")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(VolLimit0, "Battery voltage (Ubat) alarm threshold")
        Else
            toolTip3.SetToolTip(VolLimit0, "Batteriespannungs- (Ubat) Alarmschwelle")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(VolLimit1, "Battery voltage (Ubat) alarm threshold")
        Else
            toolTip3.SetToolTip(VolLimit1, "Batteriespannungs- (Ubat) Alarmschwelle")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCcapwarn, "mAh alarm theshold in % of the nominal capacity")
        Else
            toolTip3.SetToolTip(BOCcapwarn, "mAh Alarmschwelle in % der nominalen Kapazität")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BmanLimit, "Use individually defined warning thresholds on Ubat and consumed " &
                        "capacity in % of the nominal one")
        Else
            toolTip3.SetToolTip(BmanLimit, "Verwende individuell definierte Alarmschwellen auf Ubat und " &
                        "verbrauchte Kapazität in % der nominalen")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BautoLimit, "Let S32terminal automatically define the Ubat alarm " &
                        "threshold (based on cell type/#) and auto-set the capacity warning to " &
                        "80% of the nominal capacity")
        Else
            toolTip3.SetToolTip(BautoLimit, "Lass' S32terminal automatisch Alarmschwellen definieren, - " &
                        "auf Ubat (basierend auf Zelltyp/Anzahl), und setze den Kapazitätsalarm auf " &
                        "80% der nominalen Kapazität")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CellVolt1, "Define S32's warning threshold on cell voltages " &
                                "reported by CVS16, - stored on the BID, used at runtime if " &
                                "the BID is found by S32")
        Else
            toolTip3.SetToolTip(CellVolt1, "Definiere S32's Alarmschwelle auf Zellenspannungen, " &
                                "die CVS16 berichtet, - gespeichert auf dem BID, zur Laufzeit verwendet, " &
                                "wenn der BID durch S32 gefunden wurde")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CellVolt01, "Define S32's warning threshold on cell voltages " &
                                "reported by CVS16, - stored on the BID, used at runtime if " &
                                "the BID is found by S32")
        Else
            toolTip3.SetToolTip(CellVolt01, "Definiere S32's Alarmschwelle auf Zellenspannungen, " &
                                "die CVS16 berichtet, - gespeichert auf dem BID, zur Laufzeit verwendet, " &
                                "wenn der BID durch S32 gefunden wurde")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCformatted, "An additional data set in the S32 format has been found " &
                                "on the BID")
        Else
            toolTip3.SetToolTip(BOCformatted, "Ein zusätzlicher Datensatz im S32-Format " &
                                "ist gefunden worden auf dem BID")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BuseforCVS, "Use BID to store the CVS parameters and the S32 " &
                                            """CellVolt"" alarm threshold - for runtime usage")
        Else
            toolTip3.SetToolTip(BuseforCVS, "Verwende den BID zu Speichern der CVS Parameter und " &
                                            "der S32 ""CellVolt"" Alarmschwelle - für Nutzung zur Laufzeit")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CVSconfig, "Click to configure the parameters for CVS16 and of " &
                                "the S32 ""CellVolt"" alarm threshold stored on BID")
        Else
            toolTip3.SetToolTip(CVSconfig, "Klicken zum Konfigurieren der Parameter für CVS16 und " &
                                "der S32 ""CellVolt"" Alarmschwelle, gespeichert auf dem BID")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bignorecharger, "Ignore charger's data set (capacity, charged)." & vbLf &
                               "All other data items of a BID compatible charger are anyway be ignored." & vbLf &
                               "One reason: Possible cell types in charger's item are for a long time " &
                               "outdated already." & vbLf &
                               "Another one: Charger's time stamp is static because this is just only " &
                               "the BID creation date.")
        Else
            toolTip3.SetToolTip(Bignorecharger, "Ignoriere des Laders Datensatz (Kapazität, geladen)." & vbLf &
                               "Alle anderen Datenwerte eines BID-kompatiblen Laders werden sowieso ignoriert." & vbLf &
                               "Ein Grund: Mögliche Zellentypen in des Laders Datenfeld sind seit langer Zeit " &
                               "bereits veraltet." & vbLf &
                               "Ein anderer: Der Zeitstempel des Laders ist statisch, weil das einfach nur " &
                               "das Datum der BID-Erstellung ist.")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bautocharge, "Ignore ""charged"" from a BID compatible charger" & vbLf &
                                "... respectively do the corresponding handling on S32's data set more " &
                                """moderate"" with respect to a possible charge state of a battery." & vbLf &
                                "When is looks like the battery have been charged in between:" &
                                " Handle S32's ""discharged"" cumulative," & vbLf &
                                "subtract charger's ""charged"" from S32's ""discharged"" than just to set" &
                                " it to zero at the beginning of a new session.")
        Else
            toolTip3.SetToolTip(Bautocharge, "Ignoriere ""geladen"" von einem BID-kompatiblen Lader," & vbLf &
                               "... bzw. handle ""moderater"" mit dem S32 Datensatz in Bezug auf " &
                               "einen möglichen Ladezustand einer Batterie." & vbLf &
                               "Wenn es so aussieht, als wäre der Akku inzwischen geladen worden" &
                               ": Behandle S32's ""entladen"" kumulativ," & vbLf &
                               "ziehe des Laders ""geladen"" ab von S32's ""entladen"", anstatt es einfach" &
                               " auf Null zu setzen" & vbLf &
                               "am Anfang einer neuen Sitzung.")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bformat, "Create S32's data set on a never before used BID" &
                                " - respectively re-format the BID for re-use with" &
                                " a different battery." & vbLf &
                                "The data set of the charger is left untouched." & vbLf &
                                "Clears all monitoring data with respect to the battery the" &
                                " BID was used before for tagging!" & vbLf &
                                "Executed by ""Write BID""")
        Else
            toolTip3.SetToolTip(Bformat, "Erzeuge S32's Datensatz auf einem nie zuvor benutzten BID," &
                                " - bzw. re-formatiere den BID zur Wiederverwendung mit" &
                                " einer anderen Batterie." & vbLf &
                                "Der Datensatz des Laders bleibt unberührt." & vbLf &
                                "Entfernt alle Beobachtungsdaten bzgl. der Batterie, für die" &
                                " der BID zuvor ein Anhänger war!" & vbLf &
                                "Ausgeführt durch ""Write BID""")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CapwarneffT, "Effective alarm threshold in mAh")
        Else
            toolTip3.SetToolTip(CapwarneffT, "Effektive Alarmschwelle in mAh")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CapwarneffL, "Effective alarm threshold in mAh")
        Else
            toolTip3.SetToolTip(CapwarneffL, "Effektive Alarmschwelle in mAh")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BwriteBID, "Write the pre-set data to the BID")
        Else
            toolTip3.SetToolTip(BwriteBID, "Schreibe die eingestellten Werte auf den BID")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bexit, "Exit the BID configurator w/o writing to BID")
        Else
            toolTip3.SetToolTip(Bexit, "Verlasse den BID-Konfigurator, ohne auf den BID zu schreiben")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bhelp, "Guess what :)")
        Else
            toolTip3.SetToolTip(Bhelp, "Rate, was :)")
        End If
        ' The BOC counters and all BID fields are display only; eval fills them from frmUSB on
        ' each evaluation pass.
        BOCdischarged.Enabled = False
        BOCcycles.Enabled = False
        BOCtimestamp.Enabled = False
        BIDcellnum.Enabled = False
        BIDbatyp.Enabled = False
        BIDcapa.Enabled = False
        BIDcharged.Enabled = False
        BIDmaxcharged.Enabled = False
        BIDchargecurrent.Enabled = False
        BIDdischarged.Enabled = False
        BIDmaxdischarged.Enabled = False
        BIDdischargecurrent.Enabled = False
        BIDcycles.Enabled = False
        BIDtimestamp.Enabled = False
        ' Taken before any colour is changed, so it holds the button's native colour.
        standardbackcolor = BmanLimit.BackColor
        BIDfound.Enabled = False
        BOCformatted.Enabled = True
        BwriteBID.Enabled = False
        MAN = False
        BmanLimit.BackColor = standardbackcolor
        BautoLimit.BackColor = Color.LawnGreen
        BOCcellnum.BackColor = Color.Yellow
        BOCbatyp.BackColor = Color.Yellow
        CVS = False
        BuseforCVS.Enabled = False
        BuseforCVS.BackColor = standardbackcolor
        IGNORE = True
        Bignorecharger.BackColor = Color.LawnGreen
        BOCcapa.Enabled = True
        BOCcapa.BackColor = Color.Yellow
        ' When this changes the value, BOCcapwarn_ValueChanged stages 80 into transSblock(64)
        ' before the slider is disabled for automatic mode.
        BOCcapwarn.Value = 80
        BOCcapwarn.Enabled = False
        VolLimit0.Enabled = False
        VolLimit1.Enabled = False
        AUTOCHARGE = False
        Bautocharge.BackColor = standardbackcolor
        Bautocharge.Enabled = True
        ' Value 2 sets only bit &H2, matching IGNORE True with MAN, CVS and AUTOCHARGE False
        ' around it.
        frmUSB.transSblock(71) = 2
        Bformat.BackColor = standardbackcolor
        Bformat.ForeColor = Color.Black
        Bformat.Enabled = False
        FORMAT = False
        ' Selecting the first entry fires BOCbatyp_SelectedIndexChanged, which stages the type
        ' into transSblock(58) and, because MAN is False, derives the voltage limit.
        BOCbatyp.SelectedIndex = 0 'bring setup data into defined state
        noS32popupNObid.Visible = False
        noS32popupNOusb.Visible = False
        ' Fixed presets written to frmUSB each time the form loads.
        frmUSB.bocCMV = 43
        frmUSB.bocTMV = 39
        frmUSB.bocOOB = 15
        frmUSB.bocOOIRD = 20
        ' CVSconfig stays hidden until eval or BU4CVS turns CVS on.
        CVSconfig.Visible = False
    End Sub

    ''' <summary>
    ''' Runs for every way of closing. On paths that call BIDoutcome and then Close, such as Bexit
    ''' and the timer, frmUSB.BIDoutcome therefore runs twice.
    ''' </summary>
    Private Sub BID_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmUSB.BIDoutcome()
    End Sub

    ''' <summary>
    ''' Values already staged in transSblock stay as they are; only BwriteBID raises the write
    ''' request.
    ''' </summary>
    Private Sub Bexit_Click(sender As Object, e As EventArgs) Handles Bexit.Click
        'only the GUI - not changes are written to the BID
        frmUSB.BIDoutcome()
        Close()
    End Sub

    ''' <summary>
    ''' Has two parts. Indicator colours and the charger's fields are refreshed on every call. When
    ''' updateChangeables is True, which Timer1_Tick passes once per tag detection, the editors are
    ''' loaded from frmUSB's BOC values and their ValueChanged handlers restage the transSblock
    ''' slots; the option flags are then rebuilt from the bits of BOCsetup1.
    ''' </summary>
    Private Sub eval(updateChangeables As Boolean)

        '#############################################################################################################
        '##### custody outside the changeables #####
        If frmUSB.BIDok Then
            BIDfound.BackColor = Color.LawnGreen
        Else
            BIDfound.BackColor = standardbackcolor
        End If
        If frmUSB.BOCformatted Then
            BOCformatted.BackColor = Color.LawnGreen
        Else
            BOCformatted.BackColor = standardbackcolor
        End If
        '#############################################################################################################
        '##### updating of the changeables #####
        If updateChangeables Then
            'the values presented by S32 form as defaults here will be overwritten by the BID' content - if the BID is found
            BOCcellnum.Value = frmUSB.BOCnumcell
            ' Codes 0 to 5 are mapped onto the list labels; any other code leaves the text as it
            ' was.
            Select Case frmUSB.BOCbatype
                Case 0 'LIPO 4.2V
                    BOCbatyp.Text = "LiPo 4.2V"
                Case 1 'LIPO 4.3V
                    BOCbatyp.Text = "LiPo 4.3V"
                Case 2 'LIPO 4.35V
                    BOCbatyp.Text = "LiPo 4.35V"
                Case 3 'LiFePO 3.2V
                    BOCbatyp.Text = "LiFePo 3.2V"
                Case 4 'LiFePO 3.3V
                    BOCbatyp.Text = "LiFePo 3.3V"
                Case 5 'NiMH 1.2V
                    BOCbatyp.Text = "NiMH 1.2V"
            End Select
            ' Rounds the capacity down to whole hundreds: 2250 / 100 = 22.5, Fix gives 22, 22 *
            ' 100 = 2200 is not above 2250, so BOCcapa shows 2200 and its handler stages 2200 into
            ' transSblock(57).
            Dim dummy As Integer = Fix(frmUSB.BOCcapa / 100)
            If dummy * 100 > frmUSB.BOCcapa Then
                dummy = dummy - 1
            End If
            BOCcapa.Value = dummy * 100
            BOCbidname.Text = frmUSB.BOCbidnameStr
            ' A stored limit of 0 sets both spinners to 0, so transSblock(63) becomes 0.
            If frmUSB.BOCubatlimit = 0 Then
                VolLimit0.Value = 0
                VolLimit1.Value = 0
            Else
                ' Assigning the quotient to an Integer rounds it, so the check below corrects
                ' upward rounding: 37 / 10 = 3.7 becomes 4, 4 * 10 = 40 is above 37, so VolLimit0
                ' = 3 and VolLimit1 = 37 - 30 = 7.
                Dim dummy1 As Integer = Fix(frmUSB.BOCubatlimit) / 10
                If dummy1 * 10 > frmUSB.BOCubatlimit Then
                    dummy1 = dummy1 - 1
                End If
                VolLimit0.Value = dummy1
                VolLimit1.Value = frmUSB.BOCubatlimit - Fix(VolLimit0.Value * 10)
            End If
            '
            Dim xxx As UInt16 = frmUSB.BOCcapalimit
            ' A stored 150 is shown as 100, and BOCcapwarn_ValueChanged then stages 100 into
            ' transSblock(64).
            If xxx > 100 Then      'make sure that only < 100% is set on the slider via eval
                xxx = 100
            End If

            BOCcapwarn.Value = xxx
            If frmUSB.CVSena Then
                ' Splits the cell-voltage limit into hundreds and remainder, with the same
                ' correction for rounding on assignment: 325 gives 3 and 25; 360 / 100 = 3.6
                ' becomes 4, 400 is above 360, so 3 and 60.
                Dim dummy2 As UInt16 = frmUSB.BOCcvlimit / 100
                If dummy2 * 100 > frmUSB.BOCcvlimit Then
                    dummy2 = dummy2 - 1
                End If
                CellVolt1.Value = dummy2
                CellVolt01.Value = frmUSB.BOCcvlimit - dummy2 * 100
            End If
            '
            BOCdischarged.Text = frmUSB.BOCdischarged.ToString
            BOCcycles.Text = frmUSB.BOCcycles.ToString
            BOCtimestamp.Text = frmUSB.BOCtimestamp
            '
            frmUSB.transSblock(71) = frmUSB.BOCsetup1   'the tag's setup bits, which the flags below mirror
            ' Manual mode: the voltage and capacity-warning editors keep the tag's values and
            ' become editable, and the cell type is locked.
            If (frmUSB.BOCsetup1 And &H8) = &H8 Then ' full manual set -> different limits
                MAN = True
                BmanLimit.BackColor = Color.LawnGreen
                BautoLimit.BackColor = standardbackcolor
                VolLimit0.BackColor = Color.Yellow
                VolLimit1.BackColor = Color.Yellow
                BOCbatyp.BackColor = standardbackcolor
                BOCcellnum.BackColor = standardbackcolor
                BOCcapwarn.BackColor = Color.Yellow
                BOCbatyp.Enabled = False
                VolLimit0.Enabled = True
                VolLimit1.Enabled = True
                BOCcapwarn.Enabled = True
            Else
                MAN = False
                BmanLimit.BackColor = standardbackcolor
                BautoLimit.BackColor = Color.LawnGreen
                VolLimit0.BackColor = standardbackcolor
                VolLimit1.BackColor = standardbackcolor
                BOCbatyp.BackColor = Color.Yellow
                BOCcellnum.BackColor = Color.Yellow
                BOCcapwarn.BackColor = standardbackcolor
                BOCcapwarn.Value = 80
                Dim voltLim As UInt16 = 0
                Select Case BOCbatyp.SelectedIndex
                    Case 0, 1, 2    'LiPo
                        voltLim = CType(31 * BOCcellnum.Value, UInt16)
                    Case 3, 4
                        voltLim = CType(21 * BOCcellnum.Value, UInt16)
                    Case 5  'NiMH
                        voltLim = 80
                End Select
                VolLimit0.Value = Fix(voltLim / 10)
                VolLimit1.Value = voltLim - VolLimit0.Value * 10
                BOCbatyp.Enabled = True
                VolLimit0.Enabled = False
                VolLimit1.Enabled = False
                BOCcapwarn.Enabled = False
            End If
            '
            If Not MAN Then
                Dim voltLim As UInt16 = 0
                Select Case BOCbatyp.SelectedIndex
                    Case 0, 1, 2    'LiPo
                        voltLim = CType(31 * BOCcellnum.Value, UInt16)
                    Case 3, 4
                        voltLim = CType(21 * BOCcellnum.Value, UInt16)
                    Case 5  'NiMH
                        voltLim = 80
                End Select

                VolLimit0.Value = Fix(voltLim / 10)
                VolLimit1.Value = voltLim - VolLimit0.Value * 10
            End If
            '###########
            If frmUSB.CVSena Then
                BuseforCVS.Enabled = True
                If (frmUSB.BOCsetup1 And &H1) = &H1 Then ' BID used for CVS
                    CVS = True
                    BuseforCVS.BackColor = Color.LawnGreen
                    GBcellvolt.Enabled = True
                    CVSconfig.Visible = True
                    If Not frmUSB.CVSrunning Then
                        CVSBIDhandling()
                    Else
                        CVSBIDposponed = True
                    End If
                Else
                    CVS = False
                    BuseforCVS.BackColor = standardbackcolor
                    CellVolt01.Value = 25
                    CellVolt1.Value = 2
                    GBcellvolt.Enabled = False
                    CVSconfig.Visible = False
                End If
            Else
                BuseforCVS.Enabled = False
                BuseforCVS.BackColor = standardbackcolor
                CellVolt01.Value = 25
                CellVolt1.Value = 2
                GBcellvolt.Enabled = False
                CVSconfig.Visible = False
            End If
            '###########
            If (frmUSB.BOCsetup1 And &H4) = &H4 Then ' default charging of BIDs charging unit
                AUTOCHARGE = True
                Bautocharge.BackColor = Color.LawnGreen
                BIDcharged.BackColor = standardbackcolor
            Else
                AUTOCHARGE = False
                Bautocharge.BackColor = standardbackcolor
                BIDcharged.BackColor = Color.Yellow
            End If
            '###########
            If (frmUSB.BOCsetup1 And &H2) = &H2 Then 'default: ignore nominal capacity from a BID charger when found in BID
                IGNORE = True
                Bignorecharger.BackColor = Color.LawnGreen
                BOCcapa.Enabled = True
                BOCcapa.BackColor = Color.Yellow
                BIDcapa.BackColor = standardbackcolor
                BIDcharged.BackColor = standardbackcolor
            Else
                IGNORE = False
                Bignorecharger.BackColor = standardbackcolor
                BOCcapa.Enabled = False
                Bautocharge.Enabled = True
                BOCcapa.BackColor = standardbackcolor
                BIDcapa.BackColor = Color.Yellow
                If AUTOCHARGE = False Then
                    BIDcharged.BackColor = Color.Yellow
                End If
            End If
        End If
        '#############################################################################################################
        '##### custody outside of the changeables #####
        If frmUSB.CVSena = 0 Then ' configuration requests CVSena to be set to zero to do the right thing
            CVS = False
            BuseforCVS.Enabled = False
            BuseforCVS.BackColor = standardbackcolor
            CellVolt01.Value = 25
            CellVolt1.Value = 2
            GBcellvolt.Enabled = False
        End If
        '###########
        BIDcellnum.Text = frmUSB.BIDnumcell.ToString
        ' The charger uses its own type codes 0 to 6, different from the BOCbatype list above; any
        ' other code shows "????".
        Select Case frmUSB.BIDbatype
            Case 0 ' NiCd
                BIDbatyp.Text = "NiCd"
            Case 1    '    //---NiMH
                BIDbatyp.Text = "NiMH"
            Case 2    '    //---Lipo
                BIDbatyp.Text = "LiPo"
            Case 3    '    //---Blei
                BIDbatyp.Text = "Pb"
            Case 4    '    //---LiFe
                BIDbatyp.Text = "LiFe"
            Case 5    'LiIon
                BIDbatyp.Text = "LiIon"
            Case 6    '    //---user
                BIDbatyp.Text = "user"
            Case Else    '    //---???
                BIDbatyp.Text = "????"
        End Select
        BIDcapa.Text = frmUSB.BIDcapa.ToString
        BIDcharged.Text = frmUSB.BIDcharged.ToString
        BIDmaxcharged.Text = frmUSB.BIDmaxcharged.ToString
        BIDchargecurrent.Text = frmUSB.BIDchargecurrent.ToString
        BIDdischarged.Text = frmUSB.BIDdischarged.ToString
        BIDmaxdischarged.Text = frmUSB.BIDmaxdischarged.ToString
        BIDdischargecurrent.Text = frmUSB.BIDdischargecurrent.ToString
        BIDcycles.Text = frmUSB.BIDcycles.ToString
        BIDtimestamp.Text = frmUSB.BIDdate
        '#############################################################################################################
    End Sub
    ''' <summary>
    ''' Order per tick: tooltip refresh, pause after a write, close checks, then on every 11th tick
    ''' an evaluation pass that updates displays, status popups, position and deferred CVSBID
    ''' opening.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Every 21st tick reassigns all tooltips, so a language switch on frmUSB shows here within
        ' 21 ticks.
        If tooltipCtr < 20 Then
            tooltipCtr += 1
        Else
            tooltipCtr = 0
            redefineTooltips()
        End If

        ' After BwriteBID sets noEVAL, 50 ticks are counted and one more tick resets the flags
        ' while still leaving early, so close checks, evaluation and position tracking all pause.
        ' Resetting ctr means a full 11-tick wait follows before the next evaluation.
        If noEVAL Then '########## eval suspended
            If ctr2 < 50 Then
                ctr2 += 1
            Else
                ctr2 = 0
                ctr = 0
                noEVAL = False
            End If
            Exit Sub
        End If
        '########## eval active:
        '### check USB connected
        If noBID Or (S32disconnected And frmUSB.USBdisconotseenbyBID) Then 'no BID yet in setup or USB has disconnected
            If showctr < 100 Then
                showctr += 1
            Else
                S32disconnected = False
                frmUSB.USBdisconotseenbyBID = False
                noBID = False
                showctr = 0
                frmUSB.BIDoutcome()
                Me.Close()
            End If
        End If
        ' Minimising through frmUSB closes this form instead; the flag is cleared first so the
        ' request is used only once.
        If frmUSB.BIDicon Then 'BID GUI has been minimized
            frmUSB.BIDicon = False
            frmUSB.BIDoutcome()
            Me.Close()
        End If
        ' The first tick records frmUSB.Ploc as the baseline for the position-following check.
        If Not plocsaved Then
            SavedPloc = frmUSB.Ploc
            plocsaved = True
        End If
        ' ctr runs from 0 to 10, so one tick in 11 is an evaluation pass.
        If ctr < 10 Then
            ctr += 1 'no evaluation in 1 sec interval is not enough here
        Else
            ctr = 0
            ' With IGNORE on, the effective warning comes from BOCcapa: in automatic mode 2200 mAh
            ' at 80 % gives 1760, in manual mode 2200 at slider 75 gives 1650. With IGNORE off,
            ' the charger's capacity from BIDcapa is used, only when the tag is ok and the text is
            ' not empty, because CInt of the empty text left by clear() would throw.
            If IGNORE Then
                'fresh data set on BID will put default nominal capacity via S32's current setting, idem for default capwarn threshold
                If MAN = False Then
                    CapwarneffT.Text = Fix(BOCcapa.Value * 80 / 100).ToString
                Else
                    CapwarneffT.Text = Fix(BOCcapa.Value * CDec(BOCcapwarn.Value) / 100).ToString
                End If
                'use the BID setup values for all other S32 params
            Else
                If frmUSB.BIDok And BIDcapa.Text <> "" Then
                    CapwarneffT.Text = Fix(CInt(BIDcapa.Text) * BOCcapwarn.Value / 100).ToString
                End If
            End If
            ' Focus moves to Bexit once, on the first evaluation pass.
            If Not refocused Then
                refocused = True
                Bexit.Focus()
            End If
            '############### CVS check
            If frmUSB.CVSena = False Then ' configuration requests CVSena to be set to zero to do the right thing
                CVS = False
                BuseforCVS.Enabled = False
                BuseforCVS.BackColor = standardbackcolor
                CellVolt01.Value = 25
                CellVolt1.Value = 2
                GBcellvolt.Enabled = False
            End If

            '############### BID present or not
            If frmUSB.BIDena = False Then
                noBID = True
                noS32popupNObid.Visible = True
                noS32popupNObid.BringToFront()
            End If
            If frmUSB.BIDena Then
                noBID = False
                noS32popupNObid.Visible = False
            End If
            'check USB connected
            If noBID = False Then
                ' An unplug counts only while the tag function is enabled and only when frmUSB has
                ' both cleared USBconnected and set USBdisconotseenbyBID.
                If frmUSB.USBconnected = False And frmUSB.USBdisconotseenbyBID = True Then 'USB connected plugged out communicated to BID
                    S32disconnected = True
                    noS32popupNOusb.Visible = True
                    noS32popupNOusb.BringToFront()
                End If
            End If
            If frmUSB.USBconnected Then
                S32disconnected = False
                noS32popupNOusb.Visible = False
            End If
            '---------------------------------
            If frmUSB.BIDok Then
                BwriteBID.Enabled = True
                Bformat.Enabled = True
                BOCdischarged.BackColor = Color.AntiqueWhite
                BIDdischarged.BackColor = Color.AntiqueWhite
                If Not lastBIDok Then
                    lastBIDok = True
                    eval(True)
                Else
                    eval(False)
                End If
            Else
                ' Without a valid tag, clear wipes the displays, lastBIDok False makes the next
                ' detection reload the editors, and FORMAT is reset so a format choice never
                ' carries over to another tag.
                clear()
                lastBIDok = False
                BwriteBID.Enabled = False
                Bformat.BackColor = standardbackcolor
                Bformat.ForeColor = Color.Black
                Bformat.Enabled = False
                FORMAT = False
                BIDfound.BackColor = standardbackcolor
                BOCformatted.BackColor = standardbackcolor
            End If

            ' Position is checked when ctrx passes 20, that is on every 21st evaluation pass,
            ' about every 231 ticks.
            ctrx += 1
            If ctrx > 20 Then
                ctrx = 0
                BIDloc = Me.Location
                Dim outsideDRAG As Boolean = False
                If frmUSB.DRAGged = False Then
                    ' The form counts as outside when it lies beyond these offsets from
                    ' frmUSB.Pleft and frmUSB.Ptop; the lower bound is 603 instead of 553 while
                    ' frmUSB.DRAGged is set.
                    If Me.Left > frmUSB.Pleft + 1023 Or Me.Top > frmUSB.Ptop + 553 Then
                        outsideDRAG = True
                    End If
                Else
                    If Me.Left > frmUSB.Pleft + 1023 Or Me.Top > frmUSB.Ptop + 603 Then
                        outsideDRAG = True
                    End If
                End If
                If Me.Left < frmUSB.Pleft - 656 Or Me.Top < frmUSB.Ptop - 399 Then
                    outsideDRAG = True
                End If
                ' Inside the bounds the form follows the main window: when frmUSB.Ploc has changed
                ' since the last check, it jumps to the new Ploc plus 70 pixels down, the same
                ' placement as at load.
                If outsideDRAG = False Then
                    BIDoutside = False
                    If frmUSB.Ploc <> SavedPloc Then
                        SavedPloc = frmUSB.Ploc
                        Me.SendToBack()
                        Me.Location = frmUSB.Ploc
                        Me.Top = Me.Top + 70
                    End If
                    Me.BringToFront()
                Else
                    ' Outside the bounds the form stays where the user put it; its coordinates are
                    ' clamped at 0 because converting a negative number to UInt16 would throw an
                    ' OverflowException.
                    BIDoutside = True
                    BIDleft = CType(Math.Max(0, Me.Left), UInt16)
                    BIDtop = CType(Math.Max(0, Me.Top), UInt16)
                End If
                ' After this form was brought to front above, open helper forms are raised again
                ' to stay on top of it; frmUSB.CVSandBIDtest raises both help forms.
                If CVSBIDrunning Then
                    CVSBID.BringToFront()
                End If
                If BIDhelpENactive Or frmUSB.CVSandBIDtest Then
                    BIDhelpEN.BringToFront()
                End If
                If BIDhelpDEactive Or frmUSB.CVSandBIDtest Then
                    BIDhelpDE.BringToFront()
                End If
            End If

            ' A CVSBID request postponed because frmUSB.CVSrunning was set is served on the first
            ' evaluation pass after that flag clears.
            If frmUSB.CVSena = True Then
                BuseforCVS.Enabled = True
                If CVSBIDposponed Then
                    If Not frmUSB.CVSrunning Then
                        CVSBIDposponed = False
                        CVSBIDhandling()
                    End If
                End If
            Else
                BuseforCVS.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only when switching from automatic to manual. The mask clears bit &amp;H8, then 8 is
    ''' added: setup 2 becomes (2 And &amp;HFFF7) + 8 = 10. BU4CVS then rewrites bit &amp;H1 and,
    ''' with CVS on, may open CVSBID again or beep if it is already open.
    ''' </summary>
    Private Sub BmanLimit_Click(sender As Object, e As EventArgs) Handles BmanLimit.Click
        Dim xIem As UInt16 = frmUSB.transSblock(71) And &HFFF7
        If MAN = False Then
            MAN = True
            BmanLimit.BackColor = Color.LawnGreen
            BautoLimit.BackColor = standardbackcolor
            frmUSB.transSblock(71) = xIem + 8
            VolLimit0.Enabled = True
            VolLimit1.Enabled = True
            BOCcapwarn.Enabled = True
            VolLimit0.BackColor = Color.Yellow
            VolLimit1.BackColor = Color.Yellow
            BOCbatyp.BackColor = standardbackcolor
            BOCcellnum.BackColor = standardbackcolor
            BOCcapwarn.BackColor = Color.Yellow
            BOCbatyp.Enabled = False
            BU4CVS()
        End If
    End Sub
    ''' <summary>
    ''' Acts only when switching from manual to automatic: bit &amp;H8 is cleared, the capacity
    ''' warning returns to 80 and the voltage limit is derived again, and the ValueChanged handlers
    ''' restage transSblock(64) and (63).
    ''' </summary>
    Private Sub BautoLimit_Click(sender As Object, e As EventArgs) Handles BautoLimit.Click
        Dim xIem As UInt16 = frmUSB.transSblock(71) And &HFFF7
        If MAN Then
            MAN = False
            BmanLimit.BackColor = standardbackcolor
            BautoLimit.BackColor = Color.LawnGreen
            frmUSB.transSblock(71) = xIem
            VolLimit0.Enabled = False
            VolLimit1.Enabled = False
            BOCcapwarn.Enabled = False
            VolLimit0.BackColor = standardbackcolor
            VolLimit1.BackColor = standardbackcolor
            BOCbatyp.BackColor = Color.Yellow
            BOCcellnum.BackColor = Color.Yellow
            BOCcapwarn.BackColor = standardbackcolor
            BOCcapwarn.Value = 80
            Dim voltLim As UInt16 = 0
            Select Case BOCbatyp.SelectedIndex
                Case 0, 1, 2    'LiPo
                    voltLim = CType(31 * BOCcellnum.Value, UInt16)
                Case 3, 4
                    voltLim = CType(21 * BOCcellnum.Value, UInt16)
                Case 5  'NiMH
                    voltLim = 80
            End Select

            VolLimit0.Value = Fix(voltLim / 10)
            VolLimit1.Value = voltLim - VolLimit0.Value * 10
            BOCbatyp.Enabled = True

            BU4CVS()
        End If
    End Sub
    ''' <summary>
    ''' Applies the CVS flag to the controls and to bit &amp;H1: setup 10 becomes (10 And
    ''' &amp;HFFFE) + 1 = 11 when on. When on, CVSBID opens, or opens later if frmUSB.CVSrunning is
    ''' set; when off, the spinners return to 2 and 25, staging 225 into transSblock(62).
    ''' </summary>
    Private Sub BU4CVS()
        Dim xIem As UInt16 = frmUSB.transSblock(71) And &HFFFE
        If CVS Then
            BuseforCVS.BackColor = Color.LawnGreen
            GBcellvolt.Enabled = True
            If Not frmUSB.CVSrunning Then
                CVSBIDhandling()
            Else
                CVSBIDposponed = True
            End If
            CVSconfig.Visible = True
            frmUSB.transSblock(71) = xIem + 1
        Else
            BuseforCVS.BackColor = standardbackcolor
            CellVolt01.Value = 25
            CellVolt1.Value = 2
            GBcellvolt.Enabled = False
            CVSconfig.Visible = False
            frmUSB.transSblock(71) = xIem
        End If
    End Sub
    ''' <summary>
    ''' Toggles CVS only while frmUSB.CVSena is set; otherwise the click forces CVS off and clears
    ''' bit &amp;H1.
    ''' </summary>
    Private Sub BuseforCVS_Click(sender As Object, e As EventArgs) Handles BuseforCVS.Click
        If frmUSB.CVSena Then
            BuseforCVS.Enabled = True
            If CVS Then
                CVS = False
            Else
                CVS = True
            End If
            BU4CVS()
        Else
            BuseforCVS.Enabled = False
            CVS = False
            BuseforCVS.BackColor = standardbackcolor
            CellVolt01.Value = 25
            CellVolt1.Value = 2
            GBcellvolt.Enabled = False
            CVSconfig.Visible = False
            Dim xIem As UInt16 = frmUSB.transSblock(71) And &HFFFE
            frmUSB.transSblock(71) = xIem
        End If
    End Sub
    ''' <summary>
    ''' Toggles bit &amp;H2. Turning it off locks BOCcapa and highlights the charger's capacity, and
    ''' also BIDcharged unless AUTOCHARGE is on; turning it on restores BOCcapa as the source.
    ''' </summary>
    Private Sub Bignorecharger_Click(sender As Object, e As EventArgs) Handles Bignorecharger.Click
        Dim xIem As UInt16

        xIem = frmUSB.transSblock(71) And &HFFFD
        If IGNORE Then
            IGNORE = False
            Bignorecharger.BackColor = standardbackcolor
            frmUSB.transSblock(71) = xIem
            BOCcapa.Enabled = False
            BOCcapa.BackColor = standardbackcolor
            BIDcapa.BackColor = Color.Yellow
            If AUTOCHARGE = False Then
                BIDcharged.BackColor = Color.Yellow
            End If
        Else
            IGNORE = True
            Bignorecharger.BackColor = Color.LawnGreen
            frmUSB.transSblock(71) = xIem + 2
            BOCcapa.Enabled = True
            BOCcapa.BackColor = Color.Yellow
            BIDcapa.BackColor = standardbackcolor
            BIDcharged.BackColor = standardbackcolor
        End If
    End Sub
    ''' <summary>
    ''' Toggles bit &amp;H4; BIDcharged is highlighted only while AUTOCHARGE is off.
    ''' </summary>
    Private Sub Bautocharge_Click(sender As Object, e As EventArgs) Handles Bautocharge.Click
        Dim xIem As UInt16 = frmUSB.transSblock(71) And &HFFFB
        If AUTOCHARGE Then
            AUTOCHARGE = False
            Bautocharge.BackColor = standardbackcolor
            frmUSB.transSblock(71) = xIem
            BIDcharged.BackColor = Color.Yellow
        Else
            AUTOCHARGE = True
            Bautocharge.BackColor = Color.LawnGreen
            frmUSB.transSblock(71) = xIem + 4
            BIDcharged.BackColor = standardbackcolor
        End If
    End Sub
    ''' <summary>
    ''' Only changes FORMAT and the red warning look; BwriteBID_Click reads FORMAT and clears it
    ''' after one write request.
    ''' </summary>
    Private Sub Bformat_Click(sender As Object, e As EventArgs) Handles Bformat.Click
        If FORMAT Then
            FORMAT = False
            Bformat.BackColor = standardbackcolor
            Bformat.ForeColor = Color.Black
        Else
            FORMAT = True
            Bformat.BackColor = Color.Red
            Bformat.ForeColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Stages the low byte of the cell count into transSblock(59). In automatic mode the limit is
    ''' derived again, for example 6 cells of entry 3 give 126, shown as 12 and 6; whichever
    ''' VolLimit handler fires last reads both spinners, so transSblock(63) ends with the combined
    ''' value.
    ''' </summary>
    Private Sub BOCcellnum_ValueChanged(sender As Object, e As EventArgs) Handles BOCcellnum.ValueChanged
        frmUSB.transSblock(59) = CType(CType(BOCcellnum.Value, Int64) And &HFF, UInt16)
        If Not MAN Then
            Dim voltLim As UInt16 = 0
            Select Case BOCbatyp.SelectedIndex
                Case 0, 1, 2    'LiPo
                    voltLim = CType(31 * BOCcellnum.Value, UInt16)
                Case 3, 4
                    voltLim = CType(21 * BOCcellnum.Value, UInt16)
                Case 5  'NiMH
                    voltLim = 80
            End Select

            VolLimit0.Value = Fix(voltLim / 10)
            VolLimit1.Value = voltLim - VolLimit0.Value * 10
        End If
    End Sub
    ''' <summary>
    ''' Stages the list index into transSblock(58); an empty selection (-1) And &amp;HFF is staged
    ''' as 255 and matches no case, so in automatic mode the limit becomes 0.
    ''' </summary>
    Private Sub BOCbatyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BOCbatyp.SelectedIndexChanged
        frmUSB.transSblock(58) = CType(BOCbatyp.SelectedIndex And &HFF, UInt16)
        If Not MAN Then
            Dim voltLim As UInt16 = 0
            Select Case BOCbatyp.SelectedIndex
                Case 0, 1, 2    'LiPo
                    voltLim = CType(31 * BOCcellnum.Value, UInt16)
                Case 3, 4
                    voltLim = CType(21 * BOCcellnum.Value, UInt16)
                Case 5  'NiMH
                    voltLim = 80
            End Select

            VolLimit0.Value = Fix(voltLim / 10)
            VolLimit1.Value = voltLim - VolLimit0.Value * 10
        End If
    End Sub
    Private Sub BOCcapa_ValueChanged(sender As Object, e As EventArgs) Handles BOCcapa.ValueChanged
        ' The spinner value is staged unchanged as the nominal capacity.
        frmUSB.transSblock(57) = CUShort(BOCcapa.Value)
    End Sub
    ''' <summary>
    ''' Pads the name to 16 characters, converts it with frmUSB.TextStringToByteArray, zeroes the
    ''' bytes after the text, and stages them into slots 41 to 56 with the length in slot 40.
    ''' "Pack1" gives 5 name bytes, 11 zero bytes and length 5. A text longer than 16 takes Case
    ''' Else: the zeroing loop does not run, the bytes of 16 blanks are staged, and slot 40 gets the
    ''' full length.
    ''' </summary>
    Private Sub BOCbidname_TextChanged(sender As Object, e As EventArgs) Handles BOCbidname.TextChanged
        Dim l As Integer
        Dim BOCtext As String
        Select Case BOCbidname.Text.Length
            Case 0
                BOCtext = "                "
            Case 1
                BOCtext = BOCbidname.Text & "               "
            Case 2
                BOCtext = BOCbidname.Text & "              "
            Case 3
                BOCtext = BOCbidname.Text & "             "
            Case 4
                BOCtext = BOCbidname.Text & "            "
            Case 5
                BOCtext = BOCbidname.Text & "           "
            Case 6
                BOCtext = BOCbidname.Text & "          "
            Case 7
                BOCtext = BOCbidname.Text & "         "
            Case 8
                BOCtext = BOCbidname.Text & "        "
            Case 9
                BOCtext = BOCbidname.Text & "       "
            Case 10
                BOCtext = BOCbidname.Text & "      "
            Case 11
                BOCtext = BOCbidname.Text & "     "
            Case 12
                BOCtext = BOCbidname.Text & "    "
            Case 13
                BOCtext = BOCbidname.Text & "   "
            Case 14
                BOCtext = BOCbidname.Text & "  "
            Case 15
                BOCtext = BOCbidname.Text & " "
            Case 16
                BOCtext = BOCbidname.Text
            Case Else
                BOCtext = "                "
        End Select
        Dim b As Byte() = frmUSB.TextStringToByteArray(BOCtext)

        ' Runs from the text length up to 15, so the padding positions are always zero; with an
        ' empty name all 16 bytes are zero.
        For l = BOCbidname.Text.Length To 15
            b(l) = 0
        Next
        For l = 0 To 15
            frmUSB.transSblock(41 + l) = b(l)
        Next
        frmUSB.transSblock(40) = CType(BOCbidname.Text.Length, UInt16)
    End Sub
    Private Sub VolLimit0_ValueChanged(sender As Object, e As EventArgs) Handles VolLimit0.ValueChanged
        ' Combines the two spinners as tens and units: 9 and 3 give 93. Both handlers compute the
        ' same sum, so the order of updates does not matter.
        frmUSB.transSblock(63) = CType(Fix(VolLimit0.Value * 10 + VolLimit1.Value), UInt16)
    End Sub
    Private Sub VolLimit1_ValueChanged(sender As Object, e As EventArgs) Handles VolLimit1.ValueChanged
        frmUSB.transSblock(63) = CType(Fix(VolLimit0.Value * 10 + VolLimit1.Value), UInt16)
    End Sub
    Private Sub BOCcapwarn_ValueChanged(sender As Object, e As EventArgs) Handles BOCcapwarn.ValueChanged
        ' Stages the capacity-warning percentage unchanged.
        frmUSB.transSblock(64) = CUShort(BOCcapwarn.Value)
    End Sub
    Private Sub CellVolt1_ValueChanged(sender As Object, e As EventArgs) Handles CellVolt1.ValueChanged
        ' Combines hundreds and remainder: 3 and 25 give 325, and the CVS-off defaults 2 and 25
        ' give 225.
        frmUSB.transSblock(62) = CUShort(CellVolt1.Value * 100 + CellVolt01.Value)
    End Sub
    Private Sub CellVolt01_ValueChanged(sender As Object, e As EventArgs) Handles CellVolt01.ValueChanged
        frmUSB.transSblock(62) = CUShort(CellVolt1.Value * 100 + CellVolt01.Value)
    End Sub

    ''' <summary>
    ''' bidwritemode equals 2 when FORMAT is set plus 1 when CVS is set: 0 plain write, 1 with CVS,
    ''' 2 format, 3 format with CVS. Only the request flag is raised here. noEVAL pauses the timer
    ''' so eval and clear leave the controls alone while frmUSB writes, and FORMAT is reset while
    ''' CVS stays on.
    ''' </summary>
    Private Sub BwriteBID_Click(sender As Object, e As EventArgs) Handles BwriteBID.Click
        If (Not FORMAT) And (Not CVS) Then
            frmUSB.bidwritemode = 0
        End If
        If (Not FORMAT) And CVS Then
            frmUSB.bidwritemode = 1
        End If
        If FORMAT And (Not CVS) Then
            frmUSB.bidwritemode = 2
        End If
        If FORMAT And CVS Then
            frmUSB.bidwritemode = 3
        End If
        frmUSB.WRITEbidREQUEST = True

        noEVAL = True

        Bformat.BackColor = standardbackcolor
        Bformat.ForeColor = Color.Black
        FORMAT = False
    End Sub

    ''' <summary>
    ''' Empties all tag displays but keeps the editors' numeric values. Emptying BOCbidname fires
    ''' its TextChanged handler, which stages 16 zero bytes and length 0.
    ''' </summary>
    Private Sub clear()
        BOCbidname.Text = ""
        BOCdischarged.Text = ""
        BOCcycles.Text = ""
        BOCtimestamp.Text = ""
        BIDcellnum.Text = ""
        BIDbatyp.Text = ""
        BIDcapa.Text = ""
        BIDcharged.Text = ""
        BIDmaxcharged.Text = ""
        BIDchargecurrent.Text = ""
        BIDdischarged.Text = ""
        BIDmaxdischarged.Text = ""
        BIDdischargecurrent.Text = ""
        BIDcycles.Text = ""
        BIDtimestamp.Text = ""
        BOCdischarged.BackColor = standardbackcolor
        BIDdischarged.BackColor = standardbackcolor
        BIDcapa.BackColor = standardbackcolor
        BIDcharged.BackColor = standardbackcolor
    End Sub
    ''' <summary>
    ''' Allows one CVSBID at a time; a second request only beeps until CVSBIDoutcome clears the
    ''' flag.
    ''' </summary>
    Private Sub CVSBIDhandling()
        If CVSBIDrunning = False Then
            CVSBIDrunning = True
            CVSBID.Show()
        Else
            Beep()
        End If
    End Sub
    ''' <summary>
    ''' Clears the running flag so the next request can open CVSBID again.
    ''' </summary>
    Public Sub CVSBIDoutcome()
        CVSBIDrunning = False
    End Sub
    Private Sub CVSconfig_Click(sender As Object, e As EventArgs) Handles CVSconfig.Click
        ' While frmUSB.CVSrunning is set, the click is only recorded, and the timer opens CVSBID
        ' once that flag clears.
        If Not frmUSB.CVSrunning Then
            CVSBIDhandling()
        Else
            CVSBIDposponed = True
        End If
    End Sub
    '#################################################################################################
    Private Sub Bhelp_Click(sender As Object, e As EventArgs) Handles Bhelp.Click
        If frmUSB.language = "EN" Then
            If BIDhelpENactive = False Then
                BIDhelpENactive = True
                BIDhelpEN.Show()
            Else
                BIDhelpENactive = False
            End If
        Else
            If BIDhelpDEactive = False Then
                BIDhelpDEactive = True
                BIDhelpDE.Show()
            Else
                BIDhelpDEactive = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Callbacks that clear the help flags so the next Bhelp click shows the form again.
    ''' </summary>
    Public Sub BIDhelpENdone()
        BIDhelpENactive = False
    End Sub
    Public Sub BIDhelpDEdone()
        BIDhelpDEactive = False
    End Sub
    '#################################################################################################
    Private Sub redefineTooltips()
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCcellnum, "Number of cells of the battery")
        Else
            toolTip3.SetToolTip(BOCcellnum, "Anzahl der Zellen des Akkus")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCbatyp, "Cell type of the battery")
        Else
            toolTip3.SetToolTip(BOCbatyp, "Zellentyp des Akkus")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCcapa, "Nominal capacity of the battery (mAh)")
        Else
            toolTip3.SetToolTip(BOCcapa, "Nominale Kapazität des Akkus (mAh)")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCbidname, "Name of the BID (battery). <max 16 characters>")
        Else
            toolTip3.SetToolTip(BOCbidname, "Name des BID (Akkus). <maximal 16 Zeichen>")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(VolLimit0, "Battery voltage (Ubat) alarm threshold")
        Else
            toolTip3.SetToolTip(VolLimit0, "Batteriespannungs- (Ubat) Alarmschwelle")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(VolLimit1, "Battery voltage (Ubat) alarm threshold")
        Else
            toolTip3.SetToolTip(VolLimit1, "Batteriespannungs- (Ubat) Alarmschwelle")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCcapwarn, "mAh alarm theshold in % of the nominal capacity")
        Else
            toolTip3.SetToolTip(BOCcapwarn, "mAh Alarmschwelle in % der nominalen Kapazität")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BmanLimit, "Use individually defined warning thresholds on Ubat and consumed " &
                        "capacity in % of the nominal one")
        Else
            toolTip3.SetToolTip(BmanLimit, "Verwende individuell definierte Alarmschwellen auf Ubat und " &
                        "verbrauchte Kapazität in % der nominalen")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BautoLimit, "Let S32terminal automatically define the Ubat alarm " &
                        "threshold (based on cell type/#) and auto-set the capacity warning to " &
                        "80% of the nominal capacity")
        Else
            toolTip3.SetToolTip(BautoLimit, "Lass' S32terminal automatisch Alarmschwellen definieren, - " &
                        "auf Ubat (basierend auf Zelltyp/Anzahl), und setze den Kapazitätsalarm auf " &
                        "80% der nominalen Kapazität")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CellVolt1, "Define S32's warning threshold on cell voltages " &
                                "reported by CVS16, - stored on the BID, used at runtime if " &
                                "the BID is found by S32")
        Else
            toolTip3.SetToolTip(CellVolt1, "Definiere S32's Alarmschwelle auf Zellenspannungen, " &
                                "die CVS16 berichtet, - gespeichert auf dem BID, zur Laufzeit verwendet, " &
                                "wenn der BID durch S32 gefunden wurde")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CellVolt01, "Define S32's warning threshold on cell voltages " &
                                "reported by CVS16, - stored on the BID, used at runtime if " &
                                "the BID is found by S32")
        Else
            toolTip3.SetToolTip(CellVolt01, "Definiere S32's Alarmschwelle auf Zellenspannungen, " &
                                "die CVS16 berichtet, - gespeichert auf dem BID, zur Laufzeit verwendet, " &
                                "wenn der BID durch S32 gefunden wurde")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BOCformatted, "An additional data set in the S32 format has been found " &
                                "on the BID")
        Else
            toolTip3.SetToolTip(BOCformatted, "Ein zusätzlicher Datensatz im S32-Format " &
                                "ist gefunden worden auf dem BID")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BuseforCVS, "Use BID to store the CVS parameters and the S32 " &
                                            """CellVolt"" alarm threshold - for runtime usage")
        Else
            toolTip3.SetToolTip(BuseforCVS, "Verwende den BID zu Speichern der CVS Parameter und " &
                                            "der S32 ""CellVolt"" Alarmschwelle - für Nutzung zur Laufzeit")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CVSconfig, "Click to configure the parameters for CVS16 and of " &
                                "the S32 ""CellVolt"" alarm threshold stored on BID")
        Else
            toolTip3.SetToolTip(CVSconfig, "Klicken zum Konfigurieren der Parameter für CVS16 und " &
                                "der S32 ""CellVolt"" Alarmschwelle, gespeichert auf dem BID")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bignorecharger, "Ignore charger's data set (capacity, charged)." & vbLf &
                               "All other data items of a BID compatible charger are anyway be ignored." & vbLf &
                               "One reason: Possible cell types in charger's item are for a long time " &
                               "outdated already." & vbLf &
                               "Another one: Charger's time stamp is static because this is just only " &
                               "the BID creation date.")
        Else
            toolTip3.SetToolTip(Bignorecharger, "Ignoriere des Laders Datensatz (Kapazität, geladen)." & vbLf &
                               "Alle anderen Datenwerte eines BID-kompatiblen Laders werden sowieso ignoriert." & vbLf &
                               "Ein Grund: Mögliche Zellentypen in des Laders Datenfeld sind seit langer Zeit " &
                               "bereits veraltet." & vbLf &
                               "Ein anderer: Der Zeitstempel des Laders ist statisch, weil das einfach nur " &
                               "das Datum der BID-Erstellung ist.")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bautocharge, "Ignore ""charged"" from a BID compatible charger" & vbLf &
                                "... respectively do the corresponding handling on S32's data set more " &
                                """moderate"" with respect to a possible charge state of a battery." & vbLf &
                                "When is looks like the battery have been charged in between:" &
                                " Handle S32's ""discharged"" cumulative," & vbLf &
                                "subtract charger's ""charged"" from S32's ""discharged"" than just to set" &
                                " it to zero at the beginning of a new session.")
        Else
            toolTip3.SetToolTip(Bautocharge, "Ignoriere ""geladen"" von einem BID-kompatiblen Lader," & vbLf &
                               "... bzw. handle ""moderater"" mit dem S32 Datensatz in Bezug auf " &
                               "einen möglichen Ladezustand einer Batterie." & vbLf &
                               "Wenn es so aussieht, als wäre der Akku inzwischen geladen worden" &
                               ": Behandle S32's ""entladen"" kumulativ," & vbLf &
                               "ziehe des Laders ""geladen"" ab von S32's ""entladen"", anstatt es einfach" &
                               " auf Null zu setzen" & vbLf &
                               "am Anfang einer neuen Sitzung.")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bformat, "Create S32's data set on a never before used BID" &
                                " - respectively re-format the BID for re-use with" &
                                " a different battery." & vbLf &
                                "The data set of the charger is left untouched." & vbLf &
                                "Clears all monitoring data with respect to the battery the" &
                                " BID was used before for tagging!" & vbLf &
                                "Executed by ""Write BID""")
        Else
            toolTip3.SetToolTip(Bformat, "Erzeuge S32's Datensatz auf einem nie zuvor benutzten BID," &
                                " - bzw. re-formatiere den BID zur Wiederverwendung mit" &
                                " einer anderen Batterie." & vbLf &
                                "Der Datensatz des Laders bleibt unberührt." & vbLf &
                                "Entfernt alle Beobachtungsdaten bzgl. der Batterie, für die" &
                                " der BID zuvor ein Anhänger war!" & vbLf &
                                "Ausgeführt durch ""Write BID""")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CapwarneffT, "Effective alarm threshold in mAh")
        Else
            toolTip3.SetToolTip(CapwarneffT, "Effektive Alarmschwelle in mAh")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(CapwarneffL, "Effective alarm threshold in mAh")
        Else
            toolTip3.SetToolTip(CapwarneffL, "Effektive Alarmschwelle in mAh")
        End If
        '-----------------------
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(BwriteBID, "Write the pre-set data to the BID")
        Else
            toolTip3.SetToolTip(BwriteBID, "Schreibe die eingestellten Werte auf den BID")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bexit, "Exit the BID configurator w/o writing to BID")
        Else
            toolTip3.SetToolTip(Bexit, "Verlasse den BID-Konfigurator, ohne auf den BID zu schreiben")
        End If
        If frmUSB.language = "EN" Then
            toolTip3.SetToolTip(Bhelp, "Guess what :)")
        Else
            toolTip3.SetToolTip(Bhelp, "Rate, was :)")
        End If
    End Sub

End Class
