' A partial Windows Forms form class. It releases its designer component container when disposed.
' It declares the menu and toolbar controls, including print setup and preview dialogs. It imports
' user32 and gdi32 functions for reading key state, looking up windows and building, copying and
' drawing device contexts and bitmaps. It also keeps private state for a background bitmap, a
' count and the current frmImage.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmScreenNet
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' must not be touched. The components field stays Nothing when the designer created
            ' nothing that needs the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in this partial class attach to these controls.
    ''' Friend makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents btnText As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnTextConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlPenna As System.Windows.Forms.Panel
    Friend WithEvents mnAutoSavePrompt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnOutputClipboardNotify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnOutputScreenNotify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPasteNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnSeparaRecent As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetupPage As System.Windows.Forms.PageSetupDialog
    Friend WithEvents mnPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRegionSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRegionSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRegion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRegion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRegionNotify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDownload As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' The returned Short is negative while the key is held down, because its high bit is then set.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As System.Windows.Forms.Keys) As Short

    ''' <summary>
    ''' These are the standard window message ids for reading a window's text and the length of that
    ''' text.
    ''' </summary>
    Private Const WM_GETTEXT As Integer = &HD
    Private Const WM_GETTEXTLENGTH As Integer = &HE

    'gestione stampa
    Private Declare Function CreateDC Lib "gdi32" Alias "CreateDCA" (ByVal lpDriverName As String, ByVal lpDeviceName As String, ByVal lpOutput As String, ByVal lpInitData As String) As Integer
    ''' <summary>
    ''' A memory DC made here only draws once a bitmap from CreateCompatibleBitmap is selected into
    ''' it. SelectObject returns the previous object, which should be selected back before DeleteDC
    ''' and DeleteObject free both.
    ''' </summary>
    Private Declare Function CreateCompatibleDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function CreateCompatibleBitmap Lib "GDI32" (ByVal hDC As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Integer
    ''' <summary>
    ''' nIndex selects which capability of the device is returned.
    ''' </summary>
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function SelectObject Lib "GDI32" (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Private Declare Function DeleteDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function DeleteObject Lib "GDI32" (ByVal hObj As Integer) As Integer
    ''' <summary>
    ''' A Declare without an access modifier is Public, so this is callable from outside the form.
    ''' It outlines with the DC's current pen and fills with its current brush.
    ''' </summary>
    Declare Function Rectangle Lib "gdi32" (ByVal hdc As Integer, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer) As Integer

    ''' <summary>
    ''' The ANSI call writes into the string passed in, so that string must already hold at least
    ''' nMaxCount characters. The result is the count copied, or 0 on failure.
    ''' </summary>
    Private Declare Function GetClassName Lib "user32" Alias "GetClassNameA" (ByVal hwnd As Integer, ByVal lpClassName As String, ByVal nMaxCount As Integer) As Integer
    ''' <summary>
    ''' Copies the source rectangle into the destination rectangle, scaling when the sizes differ.
    ''' dwRop chooses how source and destination pixels combine.
    ''' </summary>
    Public Declare Function StretchBlt Lib "gdi32" (ByVal hdc As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal nSrcWidth As Integer, ByVal nSrcHeight As Integer, ByVal dwRop As Integer) As Integer
    Private Declare Function GetForegroundWindow Lib "USER32" () As Integer
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function SetActiveWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Private Declare Function FlashWindow Lib "user32" (ByVal hwnd As Integer, ByVal bInvert As Integer) As Integer
    Private Declare Function GetWindowDC Lib "user32" (ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' Each DC from GetDC must be given back with ReleaseDC using the same window handle.
    ''' </summary>
    Private Declare Function GetDC Lib "user32.dll" (ByVal hwnd As IntPtr) As IntPtr
    Private Declare Function ReleaseDC Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As IntPtr
    ''' <summary>
    ''' The native call fills left, top, right and bottom in field order. In this Rectangle, Width
    ''' and Height therefore hold the right and bottom edges, not sizes.
    ''' </summary>
    Private Declare Function GetWindowRect Lib "user32" (ByVal hwnd As Integer, ByRef lpRect As System.Drawing.Rectangle) As Integer
    ''' <summary>
    ''' Passing the desktop handle to GetWindowDC yields a DC that covers the whole screen.
    ''' </summary>
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer
    ''' <summary>
    ''' The handle of the window that holds the screen point, or 0 where there is none.
    ''' </summary>
    Private Declare Function WindowFromPoint Lib "user32" (ByVal xPoint As Integer, ByVal yPoint As Integer) As Integer

    'x il background
    Private oBackground As Bitmap
    Private FW As Integer
    Private FH As Integer

    'contiene il numero delle form figlie attive al momento
    Private nForms As Integer

    ''' <summary>
    ''' Holds a single frmImage reference and is Nothing until assigned.
    ''' </summary>
    Private activeFrm As frmImage

End Class
