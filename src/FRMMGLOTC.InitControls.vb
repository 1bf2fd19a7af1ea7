Imports SytaVan.CLN__STD

Partial Public Class FRMMGLOTC
    Inherits SytaVan.FRM__CHIL

    '*********************************************************************
    Public Overridable Sub InitControls()
        '--------------------------------------------------------------

        'Setto le property di tutti i controlli prima di fare il dettaglio
        'grande attenzione il nome del controllo e il nome della property 
        'sono case-sensitive
        '
        '--------------------------------------------------------------
        '--------------------------------------------------------------
        Call InitControlsBeginEndInit(Me, False)
        Try
            ' A failure while setting the exit glyph is caught and ignored here, so tooltips, grid
            ' columns and the read-only flags are still set up.
            Try


                'Imposto esci
                tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"

            Catch ex As Exception

            End Try

            ''''''''''''''''''''''''''''''''''''''''''''''
            'Recupero i tool tip da database
            'COMANDO GENERALE da eseguire nella InitControls
            'di tutti i form
            '''''''''''''''''''''''''''''''''''''''''''''
            tlbMain.NTSSetToolTip()
            '******************************************
            'Settaggio campi database
            '******************************************
            grvLotc.NTSSetParam(oMenu, oApp.Tr(Me, 128828971526205441, "Griglia Dettaglio Progressivi Taglie & Colori"))
            '------------------------------------------------------------------------------------------------------------------------- CHIAVE APPLICATIVA
            apt_commeca.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128828971611674738, "Commessa"), 10) 'clng, unico
            ' Commessa is set up as a table-backed number with length 10. Its description column
            ' is a plain string column configured right after it.
            xx_commeca.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971624799822, "Descrizione commessa"), 0, True)
            ' Lot numbers are limited to 9 digits, from 0 to 999999999. The top value fits in an
            ' Int32 (max 2147483647), which matches the cint note at the end of the line.
            apt_lotto.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991381852735324, "Lotto"), "0", 9, 0, 999999999) 'cint, unico
            xx_lotto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 130991382169784452, "Descrizione lotto"), 0, True)
            ' Location is a string column, unlike commessa and lot, which are numeric.
            apt_ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 130991382440534665, "Ubicazione"), 0, True)
            '------------------------------------------------------------------------------------------------------------------------- QTA
            apt_esist01.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997558292023, "Esistenza 01"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist02.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997574329437, "Esistenza 02"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist03.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997589898035, "Esistenza 03"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist04.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997607498169, "Esistenza 04"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist05.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997625879663, "Esistenza 05"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist06.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997642307757, "Esistenza 06"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist07.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997658423307, "Esistenza 07"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist08.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997674616993, "Esistenza 08"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist09.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997707297375, "Esistenza 09"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist10.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997727300191, "Esistenza 10"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist11.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997745916093, "Esistenza 11"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist12.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997770001515, "Esistenza 12"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist13.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997803463257, "Esistenza 13"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist14.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997819969487, "Esistenza 14"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist15.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997834912997, "Esistenza 15"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist16.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997850325323, "Esistenza 16"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist17.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997867534777, "Esistenza 17"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist18.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997882868967, "Esistenza 18"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist19.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997897734341, "Esistenza 19"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist20.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997915100067, "Esistenza 20"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist21.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997931684433, "Esistenza 21"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist22.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997947096759, "Esistenza 22"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist23.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997962040269, "Esistenza 23"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_esist24.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130993997976983779, "Esistenza 24"), oApp.FormatQta, 15) 'Cqnt, si somma

            ' Reserved quantity, 24 columns with the same format and length as the on-hand group.
            apt_prenot01.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230259934545, "Prenotato 01"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot02.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230298781775, "Prenotato 02"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot03.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230315281354, "Prenotato 03"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot04.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230334436485, "Prenotato 04"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot05.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230351404691, "Prenotato 05"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot06.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230366576493, "Prenotato 06"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot07.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230382138818, "Prenotato 07"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot08.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230399419441, "Prenotato 08"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot09.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230415059872, "Prenotato 09"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot10.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230434215004, "Prenotato 10"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot11.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230470162604, "Prenotato 11"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot12.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230485490617, "Prenotato 12"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot13.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230502536929, "Prenotato 13"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot14.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230523410360, "Prenotato 14"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot15.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230539285103, "Prenotato 15"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot16.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230555472264, "Prenotato 16"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot17.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230581188174, "Prenotato 17"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot18.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230596672395, "Prenotato 18"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot19.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230617545826, "Prenotato 19"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot20.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230635451286, "Prenotato 20"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot21.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230651716553, "Prenotato 21"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot22.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230669543910, "Prenotato 22"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot23.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230686434011, "Prenotato 23"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_prenot24.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994230703011695, "Prenotato 24"), oApp.FormatQta, 15) 'Cqnt, si somma

            apt_ordin01.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238735102884, "Ordinato 01"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin02.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238781641652, "Ordinato 02"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin03.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238797359589, "Ordinato 03"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin04.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238813780441, "Ordinato 04"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin05.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238833247254, "Ordinato 05"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin06.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238849902413, "Ordinato 06"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin07.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238866479468, "Ordinato 07"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin08.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238883759435, "Ordinato 08"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin09.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238907287522, "Ordinato 09"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin10.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238922849256, "Ordinato 10"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin11.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238941847456, "Ordinato 11"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin12.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994238989294139, "Ordinato 12"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin13.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239005168279, "Ordinato 13"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin14.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239021608665, "Ordinato 14"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin15.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239037951414, "Ordinato 15"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin16.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239383570192, "Ordinato 16"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin17.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239078525166, "Ordinato 17"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin18.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239094633612, "Ordinato 18"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin19.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239114334727, "Ordinato 19"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin20.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239413346406, "Ordinato 20"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin21.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239428830041, "Ordinato 21"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin22.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239445797601, "Ordinato 22"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin23.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239461827944, "Ordinato 23"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_ordin24.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994239486996164, "Ordinato 24"), oApp.FormatQta, 15) 'Cqnt, si somma

            ' Committed quantity, 24 columns with the same format and length as the other quantity
            ' groups.
            apt_impeg01.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790022543641, "Impegnato 01"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg02.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790063365964, "Impegnato 02"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg03.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790088062399, "Impegnato 03"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg04.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790103309761, "Impegnato 04"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg05.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790119572314, "Impegnato 05"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg06.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790135522501, "Impegnato 06"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg07.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790151863144, "Impegnato 07"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg08.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790168438063, "Impegnato 08"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg09.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790185169160, "Impegnato 09"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg10.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790203462091, "Impegnato 10"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg11.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790220505558, "Impegnato 11"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg12.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790238095663, "Impegnato 12"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg13.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790253421118, "Impegnato 13"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg14.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790270776952, "Impegnato 14"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg15.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790287429961, "Impegnato 15"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg16.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790303770604, "Impegnato 16"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg17.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790320657889, "Impegnato 17"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg18.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790336998532, "Impegnato 18"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg19.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790359742678, "Impegnato 19"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg20.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790375536682, "Impegnato 20"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg21.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790392189691, "Impegnato 21"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg22.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790409311249, "Impegnato 22"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg23.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790425651892, "Impegnato 23"), oApp.FormatQta, 15) 'Cqnt, si somma
            apt_impeg24.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130994790441836352, "Impegnato 24"), oApp.FormatQta, 15) 'Cqnt, si somma
            ' The grid only displays progress, so inserting, updating and deleting rows are all
            ' switched off. If an earlier line throws, these lines are skipped and the grid keeps
            ' whatever flags it already had.
            grvLotc.NTSAllowInsert = False
            grvLotc.NTSAllowUpdate = False
            grvLotc.NTSAllowDelete = False
            ' Disabling the grid also stops the user from focusing it or moving between rows.
            ' Because of that, nothing on this form can be typed into the quantity columns.
            grvLotc.Enabled = False

            ' The script hook runs only after every default has been applied, so a script can
            ' override any column setting or read-only flag. It runs before EndInit, and it is
            ' skipped whenever an earlier step in this Try has thrown.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            ' An exception from any step after the glyph block stops the remaining steps,
            ' including the read-only flags and the script hook. The error is handed to GestError
            ' with the log file and the error-info settings.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        ' This closes the begin/end pair opened with False before the Try. It must stay outside
        ' the Try so the pair stays balanced whether setup succeeded or not.
        Call InitControlsBeginEndInit(Me, True)
        '------------------------------------------------------------------------------

    End Sub

End Class
