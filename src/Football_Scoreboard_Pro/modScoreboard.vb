Namespace Football_Scoreboard_Pro
''' <summary>
''' Key names, section names and display labels shared by the forms, plus the one option store.
''' </summary>
Module modScoreboard

    ' This file holds all the Constants and Global Variables used in this software.

#Region "Constants"
    ' --- Constants ----
    Public Const cProgramName = "Football Scoreboard Pro"           'Name to be sent to registry - this should NOT be changed once established.
    ''' <summary>
    ''' SaveToRegistry stores the options under this name, so a new value would no longer find
    ''' options already saved.
    ''' </summary>
    Friend Const cProgramNameOptions = "Digital Scoreboards LLC - Football Scoreboard Pro" 'Name to be sent to Option Storage - this should NOT be changed once established.
    ''' <summary>
    ''' Of these codes, only the Screen1 code is passed to MyReg in this module.
    ''' </summary>
    Public Const cProgramCodeWITHDisplayScreen1 = 1132      'Program Code Security - this should NOT be changed once established.
    Public Const cProgramCodeWITHDisplayScreen2 = 1134      'Program Code Security - this should NOT be changed once established.
    Public Const cProgramCodeWITHDisplayScreen3 = 1133      'Program Code Security - this should NOT be changed once established.
    Public Const cProgramCodeWITHDisplayScreenA144 = 1150   'Program Code Security - this should NOT be changed once established.
    Public Const cWebsiteURL = ""


    'Constants for lights file name
    Public Const cKStartStopClock = "StartStopClock"
    Public Const cKResetClock = "ResetClock"
    ''' <summary>
    ''' The first clock's value has no 1 suffix while the second's does; these strings are the
    ''' stored names, so keep them as they are.
    ''' </summary>
    Public Const cKResetShotClock1 = "ResetShotClock"
    Public Const cKResetShotClock2 = "ResetShotClock2"
    Public Const cKStartStopShotClock = "StartStopShotClock"
    Public Const cKSGameClockSwitch = "GameClockSwitch"
    Public Const cKBuzzer = "Buzzer"
    Public Const cKClearValue = "ClearValue" 'used in frmLightSetup to indicate this button clears the textbox from the last value.
    Public Const cKHomeScorePlus1 = "HomeScorePlus1"
    Public Const cKHomeScorePlus2 = "HomeScorePlus2"
    Public Const cKHomeScorePlus3 = "HomeScorePlus3"
    Public Const cKHomeScorePlus6 = "HomeScorePlus6"
    Public Const cKHomeTOLMinus1 = "HomeTOLMinus1"
    Public Const cKVisitorScorePlus1 = "VisitorScorePlus1"
    Public Const cKVisitorScorePlus2 = "VisitorScorePlus2"
    Public Const cKVisitorScorePlus3 = "VisitorScorePlus3"
    Public Const cKVisitorScorePlus6 = "VisitorScorePlus6"
    Public Const cKVisitorTOLMinus1 = "VisitorTOLMinus1"
    Public Const cKPeriodPlus1 = "PeriodPlus1"
    Public Const cKNewGame = "NewGame"
    Public Const cKNoPoss = "NoPoss"
    Public Const ckDownPlus1 = "DownPlus1"
    Public Const cKResetDowns = "ResetDown"
    Public Const cKTimeOut = "TimeOut"

    ' Constants that are the sections for the options file.
    Public Const cCFormBackground = "FormBackground"
    Public Const cCNumberBackground = "NumberBackground"
    Public Const cCShotClock = "ShotClock"
    Public Const cCPeriod = "Period"
    Public Const cCScores = "Scores"
    Public Const cCText = "Text"
    Public Const cCPeriodTime = "PeriodTime"
    Public Const cCPossLights = "PossLights"
    Public Const cCSelectedElement = "SelectedElement"

    ''' <summary>
    ''' The value is spelled as it is stored; keep it so saved entries still match.
    ''' </summary>
    Public Const cTSelectedThickness = "SelectedThicknes"
    Public Const cTTeamNameHome = "TeamNameHome"
    Public Const cTTeamNameVisitor = "TeamNameVisitor"
    Public Const cTTitle = "Title"
    Public Const CTPeriodHalf = "PeriodHalf"
    Public Const cTPlayClock = "PlayClock"
    Public Const cTTol = "Tol"
    Public Const cTDown = "Down"
    Public Const cTToGo = "ToGo"
    Public Const cTBallOn = "BallOn"

    ''' <summary>
    ''' The cTD values are display labels, while the cT values are storage keys; cTDDown and cTDown
    ''' share "Down".
    ''' </summary>
    Public Const CTDPeriodHalf = "Qtr"
    Public Const cTDPlayClock = "Play Clock"
    Public Const cTDTol = "T.O.L."
    Public Const cTDDown = "Down"
    Public Const cTDToGo = "To Go"
    Public Const cTDBallOn = "Ball On"

    Public Const cTShowControlScreen = "ShowControlScreen"
    Public Const cTShowShotClockScreen = "ShowShotClockScreen"
    Public Const cTPeriodLength = "PeriodLength"
    ''' <summary>
    ''' As with the shot clock keys, the first length has no 1 suffix in its stored name.
    ''' </summary>
    Public Const cTShotClockLength1 = "ShotClockLength"
    Public Const cTShotClockLength2 = "ShotClockLength2"
    Public Const cTTimeOutLength = "TimeOutLength"
    Public Const cTTOLsPerGame = "TOLsPerGame"
    ''' <summary>
    ''' The splash reads and writes the literal "ShowHelpAfterSplash" rather than this constant, so
    ''' the two must stay equal.
    ''' </summary>
    Public Const cTShowHelpAfterSplash = "ShowHelpAfterSplash"
    Public Const cTSaveWindowState = "SaveWindowState"

    Public Function SaveWindowState() As Boolean
        ' Only the exact text "1" counts as true; "True" or empty gives False. ShowHelpAfterSplash
        ' is instead stored from a Boolean and read back with CBool.
        Return (SBOptions.Text(cTSaveWindowState) = "1") '1 = TRUE To long to ask each time
    End Function

    Public Const cDPeriodDirection = "PeriodDirection"

    Public Const cPTeamLogoHome = "TeamLogoHome"
    Public Const cPTeamLogoVisitor = "TeamLogoVisitor"
    Public Const cPScoreboard = "ScoreboardPicture"

    'Sounds
    Public Const cSBuzzer = "Buzzer"
    Public Const cSEndOfPeriod = "EndOfPeriod"
    Public Const cSShotClockExpiration = "ShotClockExpiration"
    Public Const cSEndOfTimeOut = "EndOfTimeOut"
    Public Const cDDigitType = "DigitType"

#End Region

#Region "Global Variables"

    ''' <summary>
    ''' One store for the whole program; the splash reads and saves ShowHelpAfterSplash through this
    ''' instance.
    ''' </summary>
    Public SBOptions As GALRARIX.Options.OptionStore = New GALRARIX.Options.OptionStore

    'this object needs to be global because it should only exist one time.
    Friend MyReg As New MD.Registration.RegMain(cProgramName, cProgramCodeWITHDisplayScreen1, My.Application.Info.Version.ToString, "")


#End Region

End Module
End Namespace
