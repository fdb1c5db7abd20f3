' Lays out the comm card page of this data card control for the screen size held in
' fclsMain.Screen. SetCommcardScreen hides pnlPage_2, then sets position, size and font on the
' panel, the package timing and codeword save/load buttons and lblClickPic1, and passes the rest
' of the page to a left and a right helper for the same resolution. The panel is shown again only
' if it was visible on entry.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    Sub SetCommcardScreen()
        ' Remembers whether the page was showing, so a hidden page is not made visible by this
        ' relayout.
        Dim NoVisFlag As Boolean = False
        If pnlPage_2.Visible = True Then NoVisFlag = True
        pnlPage_2.Visible = False
        ' Exact string match: any other value, such as "1366x768", matches neither branch, so
        ' nothing moves and only the visibility handling runs.
        If fclsMain.Screen = "1280x960" Then 'Standardized Minimum of screen the program was developed on
            ' The 900x675 panel is 4:3; the larger layout's 1267x950 keeps that ratio at about
            ' 1.41 times the size.
            pnlPage_2.Location = New Point(113, 7)
            pnlPage_2.Width = 900
            pnlPage_2.Height = 675

            btnSavePackageTiming.Location = New Point(1019, 122)
            btnSavePackageTiming.Font = New Drawing.Font(btnSavePackageTiming.Font.FontFamily, 8, FontStyle.Regular)
            btnSavePackageTiming.Width = 126
            btnSavePackageTiming.Height = 24
            ' Load sits directly under save: 122 + 24 button height = 146.
            btnLoadPackageTiming.Location = New Point(1019, 146)
            btnLoadPackageTiming.Font = New Drawing.Font(btnLoadPackageTiming.Font.FontFamily, 8, FontStyle.Regular)
            btnLoadPackageTiming.Width = 126
            btnLoadPackageTiming.Height = 24

            btnSaveCodewords.Location = New Point(1019, 626)
            btnSaveCodewords.Font = New Drawing.Font(btnSaveCodewords.Font.FontFamily, 8, FontStyle.Regular)
            btnSaveCodewords.Width = 126
            btnSaveCodewords.Height = 24
            btnLoadCodewords.Location = New Point(1019, 650)
            btnLoadCodewords.Font = New Drawing.Font(btnLoadCodewords.Font.FontFamily, 8, FontStyle.Regular)
            btnLoadCodewords.Width = 126
            btnLoadCodewords.Height = 24

            lblClickPic1.Location = New Point(304, 380)
            lblClickPic1.Font = New Drawing.Font(lblClickPic1.Font.FontFamily, 8, FontStyle.Regular)
            lblClickPic1.Width = 125
            lblClickPic1.Height = 14
            SetCommScreen1280Left()
            SetCommScreen1280Right()
        ElseIf fclsMain.Screen = "1920x1080" Or fclsMain.Screen = "1600x1200" Then
            pnlPage_2.Location = New Point(160, 7)
            pnlPage_2.Width = 1267
            pnlPage_2.Height = 950

            btnSavePackageTiming.Location = New Point(1430, 165)
            btnSavePackageTiming.Font = New Drawing.Font(btnSavePackageTiming.Font.FontFamily, 12, FontStyle.Regular)
            btnSavePackageTiming.Width = 150
            btnSavePackageTiming.Height = 48
            ' Again stacked: 165 + 48 = 213, and 859 + 48 = 907 for the codeword pair.
            btnLoadPackageTiming.Location = New Point(1430, 213)
            btnLoadPackageTiming.Font = New Drawing.Font(btnLoadPackageTiming.Font.FontFamily, 12, FontStyle.Regular)
            btnLoadPackageTiming.Width = 150
            btnLoadPackageTiming.Height = 48

            btnSaveCodewords.Location = New Point(1430, 859)
            btnSaveCodewords.Font = New Drawing.Font(btnSaveCodewords.Font.FontFamily, 12, FontStyle.Regular)
            btnSaveCodewords.Width = 150
            btnSaveCodewords.Height = 48
            btnLoadCodewords.Location = New Point(1430, 907)
            btnLoadCodewords.Font = New Drawing.Font(btnLoadCodewords.Font.FontFamily, 12, FontStyle.Regular)
            btnLoadCodewords.Width = 150
            btnLoadCodewords.Height = 48

            lblClickPic1.Location = New Point(430, 534)
            lblClickPic1.Font = New Drawing.Font(lblClickPic1.Font.FontFamily, 12, FontStyle.Regular)
            lblClickPic1.Width = 125
            lblClickPic1.Height = 14
            SetCommScreen1920Left()
            SetCommScreen1920Right()
        End If
        ' Hidden for the whole relayout and shown again only when the flag from the start is set.
        If NoVisFlag = True Then pnlPage_2.Visible = True
    End Sub

End Class
