Imports ScreenNet
Imports System.Drawing.Printing

''' <summary>Needs a printer: .ci/run installs cups with a cups-pdf printer as the default.</summary>
Public Class StampaTest

    ''' <summary>
    ''' Recurses through child controls, yielding each control before its descendants, so controls
    ''' nested inside containers of the dialog are reached too.
    ''' </summary>
    Private Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tutti(x)))
    End Function

    <Fact>
    Sub ImpostaPaginaTieneOrientamentoEMarginiScelti()
        Dim frm = Principale()
        ' A fresh PageSettings starts from the default margins of 100 hundredths of an inch.
        ' Writing 30 into the dialog's first text box must therefore leave margins different from
        ' that.
        frm.PrintPageSettings = New PageSettings()
        Using d As New Dialoghi
            d.Quando(Of Form)(Sub(f)
                                  Tutti(f).OfType(Of RadioButton).Single(Function(r) r.Text.Contains("andscape")).Checked = True
                                  Dim margine = Tutti(f).OfType(Of TextBox).First
                                  margine.Text = "30"
                                  Tutti(f).OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
                              End Sub)
            frm.mnPageSetup.PerformClick()
            Assert.True(d.Finiti)
        End Using
        Assert.True(frm.PrintPageSettings.Landscape)
        Assert.NotEqual(New Margins(100, 100, 100, 100), frm.PrintPageSettings.Margins)
        ' The printer is expected to be the PDF printer installed as the default.
        Assert.Equal("PDF", frm.PrintPageSettings.PrinterSettings.PrinterName)
    End Sub

End Class
