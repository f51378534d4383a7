' Declares the login window as a Windows Forms form whose controls are created and wired up by
' InitializeComponent, called from the constructor. The Friend WithEvents fields hold those
' controls, so handlers declared with Handles clauses in the form's other partial part can attach
' to their events. Dispose releases the designer's component container before handing off to the
' base form. Two private fields carry login state, starting at False and 0.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Login
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Forms überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' such as the container are left alone.
            If disposing Then
                ' The container stays Nothing until something assigns it, and this check skips
                ' disposal in that case.
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Passes disposing on so the base form can release its window handle and child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to any of these fields moves every
    ''' Handles-bound handler over to the new instance.
    ''' </summary>
    Friend WithEvents stb_Login As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents lbl_Login_Status As DevComponents.DotNetBar.LabelItem
    Friend WithEvents img_List_Account_x32 As System.Windows.Forms.ImageList
    Friend WithEvents cms_List_Account As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents img_List_Account_x16 As System.Windows.Forms.ImageList
    Friend WithEvents bg_Login_Worker As System.ComponentModel.BackgroundWorker
    Friend WithEvents pb_Login_Status As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents panel_Login As DevComponents.DotNetBar.PanelEx
    Friend WithEvents picbox_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents lv_IPTV_Services As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btn_Edit_Menu_Close As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents lbl_Create_New_Account As DevComponents.DotNetBar.LabelX
    Friend WithEvents tb_new_Account_Name As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tb_new_Server_URL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tb_new_Username As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tb_new_Password As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents SymbolBox1 As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents SymbolBox2 As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents SymbolBox3 As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents SymbolBox4 As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Line3 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Line4 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents symbox_Password As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents btn_Create_New_Account As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Import As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_M3U As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_WIP_Code As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents panel_new_account As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sb_btn_Settings As DevComponents.DotNetBar.Controls.SymbolBox

    ''' <summary>
    ''' A class-level Dim is Private here, so only code inside this form can read or change the
    ''' flag.
    ''' </summary>
    Dim _loginInProgress As Boolean
    ''' <summary>
    ''' Starts at 0 for each new form instance, so the count is not shared between instances.
    ''' </summary>
    Dim _loginAttempts As Integer

End Class
