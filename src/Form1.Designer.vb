Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager

    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabAbout As DevExpress.XtraTab.XtraTabPage

    Friend WithEvents TabHome As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage

    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents panAktiv As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panAktual As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup4 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents tbActOverKlic As ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox
    Friend WithEvents tbActOverMail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnOverKlic As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblActOverKlice As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents timActZapisovaniAktivace As System.Windows.Forms.Timer
    Friend WithEvents PanActZadávání As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup5 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents bgwActDateDown As System.ComponentModel.BackgroundWorker
    Friend WithEvents timKontrolaAktualizace As System.Windows.Forms.Timer
    Friend WithEvents lblWebVerze As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPcVerze As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnStáhnouNovouVerzi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAktivovat As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblStavAktivace As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents timNeaktivováno As System.Windows.Forms.Timer
    Friend WithEvents timZápisJumplistu As System.Windows.Forms.Timer
    Friend WithEvents TabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panSetZměny As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents btnSetSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbHideToSysTray As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbInTask As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chbOnTop As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents niNotify As System.Windows.Forms.NotifyIcon
    Friend WithEvents numOpacity As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents KryptonGroup8 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel31 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup9 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
