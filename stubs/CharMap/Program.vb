' Stands in for Windows' Character Map (charmap.exe): a window of characters; clicking one (or Select/Enter on the
' current one) adds it to "Characters to copy", and Copy puts those on the clipboard.
Imports System.Drawing
Imports System.Windows.Forms

Module Program
    Private current As Char = "!"c

    Sub Main()
        Application.EnableVisualStyles()
        Dim f As New Form With {.Text = "Character Map", .Size = New Size(540, 420)}
        Dim grid As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Dim bottom As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        Dim copyText As New TextBox With {.Width = 280}
        Dim sel As New Button With {.Text = "Select"}, cpy As New Button With {.Text = "Copy"}
        For c = 33 To 255
            If c >= 127 AndAlso c < 161 Then Continue For
            Dim ch = ChrW(c), b As New Button With {.Text = ch, .Size = New Size(28, 28), .Margin = New Padding(1)}
            AddHandler b.GotFocus, Sub() current = ch
            AddHandler b.Click, Sub() copyText.AppendText(ch)
            grid.Controls.Add(b)
        Next
        AddHandler sel.Click, Sub() copyText.AppendText(current)
        AddHandler cpy.Click, Sub() If copyText.Text <> "" Then Clipboard.SetText(copyText.Text)
        bottom.Controls.AddRange({New Label With {.Text = "Characters to copy:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, copyText, sel, cpy})
        f.Controls.Add(grid) : f.Controls.Add(bottom)
        f.AcceptButton = sel
        Application.Run(f)
    End Sub
End Module
