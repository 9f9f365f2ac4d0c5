''' <summary>
''' Checks the program's start: the disclaimer's OK is enabled only while I Agree is chosen and it
''' opens the main menu, the main menu opens with only general data enabled and nothing shown, and
''' closing the main menu disposes the hidden disclaimer.
''' </summary>
<Collection("Forms")>
Public Class StartTests

    <Fact>
    Public Sub DisclaimerAgreeEnablesOkAndOpensMainMenuDisagreeDisablesOk()
        Ui.Run(Sub()
                   Dim oConsent As ConsentForm = ShowDisclaimer()
                   Assert.False(oConsent.btnOk.Enabled)
                   oConsent.btnRBAgree.Checked = True
                   Assert.True(oConsent.btnOk.Enabled)
                   ' Switching to Disagree disables OK again.
                   oConsent.btnRBDisagree.Checked = True
                   Assert.False(oConsent.btnOk.Enabled)
                   oConsent.btnRBAgree.Checked = True
                   oConsent.btnOk.PerformClick()
                   ' The main menu shown is the default instance from My.Forms.
                   Assert.True(UserInterface.My.MyProject.Forms.HomeForm.Visible)
                   Assert.False(oConsent.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub MainMenuOpensWithOnlyGeneralDataEnabledAndNoResults()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   Assert.True(oHome.btnAqui.Enabled)
                   ' Each assertion passes the button's text as its message, so a failure names
                   ' the control.
                   For Each oButton As Button In {oHome.btnGeo, oHome.btnTrans, oHome.btnInject, oHome.btnPlume, oHome.btnResult, oHome.btnOk}
                       Assert.False(oButton.Enabled, oButton.Text)
                   Next
                   For Each oControl As Control In {oHome.cb1, oHome.cb6, oHome.chGraph, oHome.Controls("dgResults"), oHome.btnExportGraph, oHome.btnExportDataTable, oHome.lbGraph, oHome.lbGrid}
                       Assert.False(oControl.Visible, oControl.Name)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheMainMenuClosesTheHiddenDisclaimer()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   Dim oConsent As ConsentForm = UserInterface.My.MyProject.Forms.ConsentForm
                   oHome.Close()
                   ' The disclaimer is only hidden after OK, so it is disposed only when the main
                   ' menu closes.
                   Assert.True(oConsent.IsDisposed)
               End Sub)
    End Sub

End Class
