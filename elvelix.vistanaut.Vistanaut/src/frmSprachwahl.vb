' Lets the user choose the program language: each button stores a language constant in the shared
' configuration, saves it, shows the Sprache_Neustart message and closes the form. The constructor
' turns off the English and Danish buttons when clsYNP4 reports no support for them, setting both
' AlwaysDisabled and Enabled.
Imports BelneNix

Public Class frmSprachwahl

    ''' <summary>
    ''' German has no support check, so its button is never disabled here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' nur die unterstützten Sprachen enablen
        If Not clsYNP4.Support_E Then
            btnSprache_E.AlwaysDisabled = True
            btnSprache_E.Enabled = False
        End If
        If Not clsYNP4.Support_DK Then
            btnSprache_DK.AlwaysDisabled = True
            btnSprache_DK.Enabled = False
        End If
    End Sub

#Region "Sprache"
    Private Sub btnSprache_DE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSprache_DE.Click
        ' Saving right after the assignment persists the choice before the form closes; the
        ' English and Danish handlers repeat this order.
        Global.elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_DE_DE
        Global.elvelix.vistanaut.Config.clsDaten.Save()

        Msg_DK.Message(My.Resources.Sprache_Neustart, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Me.Close()
    End Sub

    Private Sub btnSprache_E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSprache_E.Click
        Global.elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_EN_GB
        Global.elvelix.vistanaut.Config.clsDaten.Save()

        Msg_DK.Message(My.Resources.Sprache_Neustart, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Me.Close()
    End Sub

    Private Sub btnSprache_DK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSprache_DK.Click
        Global.elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_DA_DK
        Global.elvelix.vistanaut.Config.clsDaten.Save()

        Msg_DK.Message(My.Resources.Sprache_Neustart, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Me.Close()
    End Sub
#End Region

End Class
