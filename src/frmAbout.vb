' Fills the About box when it loads. The window title comes from the assembly title, or from the
' assembly name when the title is empty. The labels come from the assembly information, the
' version label is fixed text, and the description box holds the assembly description followed by
' a fixed disclaimer and a list of credited components. OK closes the form. Option Compare Text
' makes the string comparisons in this file ignore case.
Option Compare Text

Imports System.ComponentModel

Public NotInheritable Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            ' GetFileNameWithoutExtension drops everything from the last dot, so an assembly named
            ' "Calc.Ui" gives the title "About Calc".
            applicationTitle = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        ' The version text is fixed here and not read from the assembly information, so it must be
        ' edited by hand whenever the version changes.
        Me.LabelVersion.Text = "Version 1.1.0"
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        ' The text is joined from pieces that split words midway, so any edit must keep each join
        ' spelling the words whole.
        Me.TextBoxDescription.Text = "BRADS: " & My.Application.Info.Description & vbCrLf & vbCrLf & "Although every effort has " &
            "been made to ensure the accuracy of BRADS (the software product), the soft" &
            "ware product is provided by Dana Whitfield ""As Is"" and ""With all faults."" Dana Whitfield makes no representations or warranties of any kind con" &
            "cerning the safety, suitability, lack of viruses, inaccuracies, typographical " &
            "errors, or other harmful components of this software product." &
            vbCrLf & vbCrLf & "Dana Whitfield assumes no responsibility or liability for the use of the so" &
            "ftware product, conveys no license or title under any patent, copyright, or mas" &
            "k work right to the product. Dana Whitfield reserves the right to make changes in" &
            " the software without notification. Dana Whitfield also make no representation o" &
            "r warranty that such application will be suitable for the specified use without" &
            " further testing or modification." &
            vbCrLf & vbCrLf & "This program makes use of the following components: Zedgraph (http://sourceforge.n" &
            "et/projects/zedgraph/); Windows 8 icon set (http://icons8.com/download-huge-window" &
            "s8-set/);  iTextSharp for PDF creation (http://sourceforge.net/projects/itextsha" &
            "rp/); A Serious Outlook Style Navigation Pane Control (https://www.codeproject.c" &
            "om/Articles/43181/A-Serious-Outlook-Style-Navigation-Pane-Control)."

    End Sub

    ''' <summary>
    ''' Closing the form returns control to the code that showed it.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
