' Declares the private fields behind a Windows Forms window, plus one Triple DES provider. The
' window's fields cover buttons, text and rich-text boxes, list boxes, menus and context menus,
' dialogs, tooltips, a calendar and a timer. None of the fields has an initializer, so each holds
' Nothing until assigned, and touching one earlier throws a NullReferenceException. Disposal
' follows a fixed order: the components container is disposed first, only on an explicit dispose,
' and the base Form cleanup runs last even if that first step throws.
Imports System.Security.Cryptography
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared without WithEvents, so no method can attach to their events with a
    ''' Handles clause. Wiring an event to any of them needs AddHandler instead.
    ''' </summary>
    Private BtnBrowse As System.Windows.Forms.Button
    Private MSMenu As System.Windows.Forms.MenuStrip
    Private MSMFile As System.Windows.Forms.ToolStripMenuItem
    Private MIFExit As System.Windows.Forms.ToolStripMenuItem
    Private MSMTools As System.Windows.Forms.ToolStripMenuItem
    Private BtnClearFields As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
    ''' or shown explicitly. Declaring it here does not attach it to anything.
    ''' </summary>
    Private CMSAddButton As System.Windows.Forms.ContextMenuStrip
    Private CMIAddButton As System.Windows.Forms.ToolStripMenuItem
    Private TBxEncrypt As System.Windows.Forms.TextBox
    Private TBxPassword As System.Windows.Forms.TextBox
    Private TBxDecrypt As System.Windows.Forms.TextBox
    Private TBxFile As System.Windows.Forms.TextBox
    Private MIFOpen As System.Windows.Forms.ToolStripMenuItem
    Private MIFSave As System.Windows.Forms.ToolStripMenuItem
    Private SFD As System.Windows.Forms.SaveFileDialog
    Private ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Private LblKey As System.Windows.Forms.Label
    Private PbLock As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Some field names match their type names, such as ToolTip here and MonthCalendar, ComboBox,
    ''' Timer and RichTextBox below. Inside this class an unqualified name like ToolTip binds to the
    ''' field, not the type, so type references need the full System.Windows.Forms prefix, as these
    ''' declarations use.
    ''' </summary>
    Private ToolTip As System.Windows.Forms.ToolTip
    Private OFD As System.Windows.Forms.OpenFileDialog
    Private TBxRestrictTo As System.Windows.Forms.TextBox
    Private LblRestrictTo As System.Windows.Forms.Label
    Private CBxRestrictTo As System.Windows.Forms.CheckBox
    Private TBxSubject As System.Windows.Forms.TextBox
    Private CBxSubject As System.Windows.Forms.CheckBox
    Private BtnImport As System.Windows.Forms.Button
    Private CMIImportButton As System.Windows.Forms.ToolStripMenuItem
    Private TbxNSBoxCategory As System.Windows.Forms.TextBox
    Private TBxNSBoxInfo As System.Windows.Forms.TextBox
    Private TBxNSBoxName As System.Windows.Forms.TextBox
    Private CMICategorize As System.Windows.Forms.ToolStripMenuItem
    Private TBxBoxPath As System.Windows.Forms.TextBox
    Private TextBox1 As System.Windows.Forms.TextBox
    Private LBxCategories As System.Windows.Forms.ListBox
    Private TBxAddCategories As System.Windows.Forms.TextBox
    Private LBxSelections As System.Windows.Forms.ListBox
    Private LBxMatches As System.Windows.Forms.ListBox
    Private TBxSearchBar As System.Windows.Forms.TextBox
    Private CMIAddBoxToCategory As System.Windows.Forms.ToolStripMenuItem
    Private CMICopyToClipboard As System.Windows.Forms.ToolStripMenuItem
    Private CMIOpen As System.Windows.Forms.ToolStripMenuItem
    Private CMIDelete As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Private TBxTo As System.Windows.Forms.TextBox
    Private TBxSentFrom As System.Windows.Forms.TextBox
    Private RTBxBoxMessage As System.Windows.Forms.RichTextBox
    Private MIFImportBox As System.Windows.Forms.ToolStripMenuItem
    Private MIFExportBox As System.Windows.Forms.ToolStripMenuItem
    Private TBxPreview As System.Windows.Forms.TextBox
    Private TBxBoxPassword As System.Windows.Forms.TextBox
    Private TBxOneWayHash As System.Windows.Forms.TextBox
    Private TBxUsername As System.Windows.Forms.TextBox
    Private TBxNewPassword As System.Windows.Forms.TextBox
    Private FormattingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private FontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private CMSRichTextBox As System.Windows.Forms.ContextMenuStrip
    Private BoldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private UnderlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ItalicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private StrikethroughToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private RightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private LeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private RTBxMessageEncrypt As System.Windows.Forms.RichTextBox
    Private ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Private CMSCopyCutPaste As System.Windows.Forms.ContextMenuStrip
    Private CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private CenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Private PBxBold As System.Windows.Forms.PictureBox
    Private CD As System.Windows.Forms.ColorDialog
    Private PBxFontColor As System.Windows.Forms.PictureBox
    Private FD As System.Windows.Forms.FontDialog
    Private LblFirstName As System.Windows.Forms.Label
    Private LblMiddleName As System.Windows.Forms.Label
    Private LblLastName As System.Windows.Forms.Label
    Private LblPhoneNumber As System.Windows.Forms.Label
    Private LblCountry As System.Windows.Forms.Label
    Private ExportRichTextBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' BtnCalendar is typed as a ToolTip, not a Button. Only ToolTip members such as SetToolTip are
    ''' available on it, and it cannot be clicked or placed in a Controls collection.
    ''' </summary>
    Private BtnCalendar As System.Windows.Forms.ToolTip
    Private ToolTip1 As System.Windows.Forms.ToolTip
    Private ToolTip2 As System.Windows.Forms.ToolTip
    Private ToolTip3 As System.Windows.Forms.ToolTip
    Private ToolTip4 As System.Windows.Forms.ToolTip
    Private ToolTip5 As System.Windows.Forms.ToolTip
    Private ToolTip6 As System.Windows.Forms.ToolTip
    Private TimeZoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private RegionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private MonthCalendar As System.Windows.Forms.MonthCalendar
    Private DesignATimeZoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private TBxCustomComplexInfo As System.Windows.Forms.TextBox
    Private BtnCustomProcedure As System.Windows.Forms.Button
    Private ToolTip7 As System.Windows.Forms.ToolTip
    Private ToolTip8 As System.Windows.Forms.ToolTip
    Private ToolTip9 As System.Windows.Forms.ToolTip
    Private ToolTip10 As System.Windows.Forms.ToolTip
    Private ComboBox As System.Windows.Forms.ComboBox
    Private TextBox2 As System.Windows.Forms.TextBox
    Private ListBox3 As System.Windows.Forms.ListBox
    Private ListBox4 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' This is the Windows Forms timer, whose Tick event runs on the UI thread. A Tick handler can
    ''' therefore touch the controls above directly, but it blocks the window while it runs. It is a
    ''' different type from System.Threading.Timer, whose namespace is imported above.
    ''' </summary>
    Private Timer As System.Windows.Forms.Timer
    Private TBxCity As System.Windows.Forms.TextBox
    Private TBxID As System.Windows.Forms.TextBox
    Private TBxState As System.Windows.Forms.TextBox
    Private TBxDOB As System.Windows.Forms.TextBox
    Private TBxPostalCode As System.Windows.Forms.TextBox
    Private TBxDecryptAlternative As System.Windows.Forms.TextBox
    Private RichTextBox As System.Windows.Forms.RichTextBox
    Private TBxEncryptedEmailAddressForm As System.Windows.Forms.TextBox
    Private TBxEncryptedPasswordForm As System.Windows.Forms.TextBox
    Private LBLDSUsernameHashForm As System.Windows.Forms.Label
    Private LBLDSUsernameForm As System.Windows.Forms.Label
    Private LBLDSEncryptedEmailAddressForm As System.Windows.Forms.Label
    Private LBLDSPasswordHashForm As System.Windows.Forms.Label
    Private LBLDSEncryptedPasswordForm As System.Windows.Forms.Label
    Private CustomAlgorithm As System.Windows.Forms.ToolStripMenuItem
    Private TBxHiddenUserName As System.Windows.Forms.TextBox
    Private TBxHiddenPassword As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This field is not a control and is not placed in the components container, so the Dispose
    ''' override below does not release it. It stays Nothing until a provider instance is assigned.
    ''' </summary>
    Private des As TripleDESCryptoServiceProvider

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form cleanup in the Finally block run even when disposing
        ' the container throws. The exception still propagates after that cleanup.
        Try
            ' disposing is False when the call comes from the finalizer, where other managed
            ' objects may already have been finalized, so the container is only touched on an
            ' explicit Dispose(True). The Nothing check covers a components field that was never
            ' assigned.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component that was added to it. Controls
                ' on the form are released through the base call instead.
                components.Dispose()
            End If
        Finally
            ' Form.Dispose releases the window handle and disposes the child controls in its
            ' Controls collection. With disposing False, only unmanaged resources are freed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
