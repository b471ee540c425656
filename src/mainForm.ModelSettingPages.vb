' Lays out mainForm's model-specific settings by placing each label and its paired input control
' at fixed pixel positions. Each routine walks a fixed list of label/control pairs in order. It
' places a pair only when the label's Enabled flag is set, and adds 34 pixels to a running Y for
' each placed pair, so skipped settings leave no gaps. Show4284Settings fills two columns and only
' moves controls, while Show4x12Settings fills one column and also shows enabled pairs and hides
' disabled ones. Both read the labels' Enabled state as already decided, so that state must be set
' before either routine is called for the layout to match it.
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enabled pairs are packed downward from Y=15 in the order of the If blocks below. A pair
    ''' whose label is disabled keeps its old Location, and Visible is never changed here, so a
    ''' disabled pair stays wherever it was last placed.
    ''' </summary>
    Private Sub Show4284Settings()

        ' Show only 4284 settings

        Dim Coords As Point
        ' Label X for the left column; each input control starts 175 pixels further right at
        ' SecondColumnX.
        Dim FirstColumnX As Integer = 5
        Dim SecondColumnX As Integer = 180
        ' Rows start 15 pixels from the top and each placed row adds YInc, so the nth enabled row
        ' lands at 15 + 34*(n-1), e.g. the third enabled row sits at Y=83.
        Dim Y As Integer = 15
        Dim YInc As Integer = 34


        ' First column
        If LaDoorNo4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDoorNo4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBDoorNo4283.Location = Coords
            Y = Y + YInc
        End If

        ' Y moves only inside an enabled block, so if the door-number label is disabled this row
        ' takes its place at Y=15 instead of Y=49.
        If LaDoorMode4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDoorMode4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBDoorMode4283.Location = Coords
            Y = Y + YInc
        End If

        If LaDoorCode.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDoorCode.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBDoorCode.Location = Coords
            Y = Y + YInc
        End If

        If LaMasterSlave4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaMasterSlave4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBMasterSlave4283.Location = Coords
            Y = Y + YInc
        End If

        ' The input here is a TB control rather than a CB one, but placement is the same; only the
        ' label's Enabled flag is tested, never the input control's.
        If LaLock4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaLock4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            TBLock4283.Location = Coords
            Y = Y + YInc
        End If

        If LaSpeech4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaSpeech4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            TBSpeech4283.Location = Coords
            Y = Y + YInc
        End If

        If LaMasterCode4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaMasterCode4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            TBMasterCode4283.Location = Coords
            Y = Y + YInc
        End If

        If LaPrimaryCamera.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaPrimaryCamera.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBPrimaryCamera.Location = Coords
            Y = Y + YInc
        End If

        If LaAlarms.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaAlarms.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBAlarms.Location = Coords
            Y = Y + YInc
        End If

        If LaCallingMode.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaCallingMode.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBCallingMode.Location = Coords
            Y = Y + YInc
        End If

        ' Last left-column row; with all eleven pairs enabled it lands at Y = 15 + 10*34 = 355.
        If LaLanguage2310.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaLanguage2310.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBLanguage2310.Location = Coords
            Y = Y + YInc
        End If

        ' Second column


        FirstColumnX = 401
        ' Right column: labels at X=401 and inputs at X=578 for the first three rows.
        SecondColumnX = 578

        ' Restarting Y at 15 aligns the top of the right column with the left one, whatever number
        ' of left-column rows was placed.
        Y = 15

        If LaFobBytes4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaFobBytes4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBFobBytes4283.Location = Coords
            Y = Y + YInc
        End If

        If LaWiegand4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaWiegand4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBWiegand4283.Location = Coords
            Y = Y + YInc
        End If

        If LaProxType4283.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaProxType4283.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBProxType4283.Location = Coords
            Y = Y + YInc
        End If

        ' Inputs move right to X=710 for the NUD rows that follow, while labels stay at 401 and
        ' the running Y carries on below the rows above.
        SecondColumnX = 710

        If LaDeviceID.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDeviceID.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            NUDDeviceID.Location = Coords
            Y = Y + YInc
        End If

        If LaTransferID.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaTransferID.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            NUDTransferID.Location = Coords
            Y = Y + YInc
        End If

        ' Inputs shift again to X=746 for the last two rows, still sharing the label column and
        ' the running Y.
        SecondColumnX = 746

        If LaDisableDoorCalls.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDisableDoorCalls.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBDisableDoorCalls.Location = Coords
            Y = Y + YInc
        End If

        ' With all seven right-column pairs enabled this last one sits at Y = 15 + 6*34 = 219.
        If LaIsolation.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaIsolation.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBIsolation.Location = Coords
            Y = Y + YInc
        End If

    End Sub

    ''' <summary>
    ''' Single-column layout that, unlike Show4284Settings, also sets Visible: each enabled pair is
    ''' shown and each disabled pair hidden, so after this runs the visible set matches the labels'
    ''' Enabled flags.
    ''' </summary>
    Private Sub Show4x12Settings()

        ' Show only 4x12 settings

        Dim Coords As Point
        Dim FirstColumnX As Integer = 5
        ' Inputs sit 138 pixels right of the labels, a narrower gap than the 175 used by
        ' Show4284Settings.
        Dim SecondColumnX As Integer = 143
        Dim Y As Integer = 15
        Dim YInc As Integer = 15
        ' The spacing actually used is 34 pixels, the same row pitch as Show4284Settings, because
        ' the earlier value of 15 is overwritten before any row is placed.
        YInc = 34


        ' First column
        If LaSpeechPlayback4212.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaSpeechPlayback4212.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBSpeechPlayback4212.Location = Coords
            Y = Y + YInc
            ' Both controls of the pair are shown together after positioning; the input control's
            ' own Enabled flag plays no part.
            LaSpeechPlayback4212.Visible = True
            CBSpeechPlayback4212.Visible = True
        Else
            ' A hidden pair keeps its previous Location and does not advance Y, so the next
            ' enabled pair moves up into its slot.
            LaSpeechPlayback4212.Visible = False
            CBSpeechPlayback4212.Visible = False
        End If

        If LaDoorNo4212.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDoorNo4212.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBDoorNo4212.Location = Coords
            Y = Y + YInc
            LaDoorNo4212.Visible = True
            CBDoorNo4212.Visible = True
        Else
            LaDoorNo4212.Visible = False
            CBDoorNo4212.Visible = False
        End If

        If LaLanguage4212.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaLanguage4212.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBLanguage4212.Location = Coords
            Y = Y + YInc
            LaLanguage4212.Visible = True
            CBLanguage4212.Visible = True
        Else
            LaLanguage4212.Visible = False
            CBLanguage4212.Visible = False
        End If

        If LaDoorMode4212.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDoorMode4212.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBDoorMode4212.Location = Coords
            Y = Y + YInc
            LaDoorMode4212.Visible = True
            CBDoorMode4212.Visible = True
        Else
            LaDoorMode4212.Visible = False
            CBDoorMode4212.Visible = False
        End If

        If LaMasterSlave4212.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaMasterSlave4212.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBMasterSlave4212.Location = Coords
            Y = Y + YInc
            LaMasterSlave4212.Visible = True
            CBMasterSlave4212.Visible = True
        Else
            LaMasterSlave4212.Visible = False
            CBMasterSlave4212.Visible = False
        End If

        ' With all five rows above enabled this row is at Y = 15 + 5*34 = 185; each disabled row
        ' above moves it up by 34 pixels.
        If LaDateFormat.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaDateFormat.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBDateFormat.Location = Coords
            Y = Y + YInc
            LaDateFormat.Visible = True
            CBDateFormat.Visible = True
        Else
            LaDateFormat.Visible = False
            CBDateFormat.Visible = False
        End If

        If LaMode.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaMode.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBMode.Location = Coords
            Y = Y + YInc
            LaMode.Visible = True
            CBMode.Visible = True
        Else
            LaMode.Visible = False
            CBMode.Visible = False
        End If

        If LaSecurityLevel.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaSecurityLevel.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBSecurityLevel.Location = Coords
            Y = Y + YInc
            LaSecurityLevel.Visible = True
            CBSecurityLevel.Visible = True
        Else
            LaSecurityLevel.Visible = False
            CBSecurityLevel.Visible = False
        End If

        If LaWiegand.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaWiegand.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBWiegand.Location = Coords
            Y = Y + YInc
            LaWiegand.Visible = True
            CBWiegand.Visible = True
        Else
            LaWiegand.Visible = False
            CBWiegand.Visible = False
        End If

        If LaFobBytes.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaFobBytes.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBFobBytes.Location = Coords
            Y = Y + YInc
            LaFobBytes.Visible = True
            CBFobBytes.Visible = True
        Else
            LaFobBytes.Visible = False
            CBFobBytes.Visible = False
        End If

        If LaProxType.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaProxType.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CBProxType.Location = Coords
            Y = Y + YInc
            LaProxType.Visible = True
            CBProxType.Visible = True
        Else
            LaProxType.Visible = False
            CBProxType.Visible = False
        End If

        If La4212LockCommand.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            La4212LockCommand.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            CB4212LockCommand.Location = Coords
            Y = Y + YInc
            La4212LockCommand.Visible = True
            CB4212LockCommand.Visible = True
        Else
            La4212LockCommand.Visible = False
            CB4212LockCommand.Visible = False
        End If

        ' This pair uses a TB control as its input and is positioned, shown and hidden the same
        ' way as the CB pairs.
        If La4312BellUser.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            La4312BellUser.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            TB4312BellUser.Location = Coords
            Y = Y + YInc
            La4312BellUser.Visible = True
            TB4312BellUser.Visible = True
        Else
            La4312BellUser.Visible = False
            TB4312BellUser.Visible = False
        End If

        ' Last row: with all fourteen pairs enabled it sits at Y = 15 + 13*34 = 457.
        If LaLCDContrast.Enabled = True Then
            Coords = New Point(FirstColumnX, Y)
            LaLCDContrast.Location = Coords
            Coords = New Point(SecondColumnX, Y)
            NUDLCDContrast.Location = Coords
            Y = Y + YInc
            LaLCDContrast.Visible = True
            NUDLCDContrast.Visible = True
        Else
            LaLCDContrast.Visible = False
            NUDLCDContrast.Visible = False
        End If

    End Sub
End Class
