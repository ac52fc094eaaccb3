' Lays out the printed page of a two-language receipt or payment voucher, and keeps the
' customer-number label in step with the name selection. PrintPageTitles takes the page-event
' arguments and draws everything at fixed positions: the company logo and details from the first
' row of dsCo, the strKind and strKindE titles, the strFrom caption and the labelled blank lines.
' Under On Error Resume Next, a failing statement is skipped and the rest of the page still draws.
' For example, a missing logo file or an empty company table leaves just those items blank.
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class frmRec
    Inherits System.Windows.Forms.Form

    Private Sub PrintPageTitles(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim myFont As Font
        Dim myPen As Pen = New Pen(System.Drawing.Color.Black)
        Dim strLogo As String

        ' The third and fourth arguments are width and height, not right and bottom. On a page 850
        ' wide with Top at 0, the box spans x 40 to 805 and y 165 to 565, enclosing the titles and
        ' the labelled lines below.
        ev.Graphics.DrawRectangle(myPen, ev.PageBounds.Left + 40, ev.PageBounds.Top + 165, ev.PageBounds.Right - 85, ev.PageBounds.Top + 400)
        strLogo = dsCo.Tables(0).Rows(0).Item("fldLogo")
        ' Image.FromFile keeps the file open until the image is disposed, so the Using block
        ' releases the logo once it is drawn.
        Using imgLogo As Image = Image.FromFile(strLogo)
            ev.Graphics.DrawImage(imgLogo, 360, 55, 100, 100)
        End Using

        'Co Name
        myFont = New Font("Arial", 14, FontStyle.Bold)
        ' The English and Arabic name boxes sit side by side, 40 to 410 and 415 to 785. Their
        ' height is the font height plus 5 so the text is not clipped.
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 25, 370, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameE"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 415, ev.PageBounds.Top + 25, 370, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldNameA"), myFont)

        'Co Address
        myFont = New Font("Arial", 12)
        ' Address boxes are 300 wide. The Arabic one starts at 485 so it ends at 785, the same
        ' right edge as the name box above.
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 50, 300, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddE"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 50, 300, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldAddA"), myFont)

        'Co Tel
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 75, 300, myFont.Height + 5, "Tel: " & dsCo.Tables(0).Rows(0).Item("fldTel"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 75, 300, myFont.Height + 5, "هاتف: " & dsCo.Tables(0).Rows(0).Item("fldTel"), myFont)

        'Co Fax
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 95, 300, myFont.Height + 5, "Fax:" & dsCo.Tables(0).Rows(0).Item("fldFax"), myFont)
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 95, 300, myFont.Height + 5, "فاكس: " & dsCo.Tables(0).Rows(0).Item("fldFax"), myFont)

        'CoEmail
        BoxEN(ev, ev.PageBounds.Left + 40, ev.PageBounds.Top + 115, 300, myFont.Height + 5, "Email: " & dsCo.Tables(0).Rows(0).Item("fldEmail"), myFont)
        ' Here the Arabic label is placed after the address rather than before it.
        BoxAR(ev, ev.PageBounds.Left + 485, ev.PageBounds.Top + 115, 300, myFont.Height + 5, dsCo.Tables(0).Rows(0).Item("fldEmail") & " :ايميل ", myFont)

        myFont = New Font("Arial", 16, FontStyle.Bold)
        ' Both title boxes span x 280 to 550, centred across the header. The first row at 170 sits
        ' just inside the outer rectangle's top at 165.
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 170, 270, myFont.Height + 5, strKind, myFont)
        BoxCenter(ev, ev.PageBounds.Left + 280, ev.PageBounds.Top + 200, 270, myFont.Height + 5, strKindE, myFont)

        'Date
        myFont = New Font("Arial", 12, FontStyle.Regular)
        ' From here on, positions are absolute page coordinates and are not offset by PageBounds.
        ev.Graphics.DrawString("Date..........................التاريخ", myFont, Brushes.Black, 570, 180)

        'No
        ev.Graphics.DrawString("No                    الرقم", myFont, Brushes.Black, 60, 180)
        myPen = New Pen(System.Drawing.Color.Black)
        ' This empty box sits below the "No" label at 60,180, giving a space for the number.
        ev.Graphics.DrawRectangle(myPen, New Rectangle(90, 222, 160, 30))

        'Received From Mr. (Pay To on a payment)
        ev.Graphics.DrawString(strFrom, myFont, Brushes.Black, 45, 280)

        'Amount
        ev.Graphics.DrawString("The Amount Of .............................................................................................................. مبلغ و قدره ", myFont, Brushes.Black, 45, 310)

        'cash
        ev.Graphics.DrawString("Cash/Chq. No.....................نقدا /شيك رقم", myFont, Brushes.Black, 475, 340)

        'Date
        ev.Graphics.DrawString("Date........................بتاريخ", myFont, Brushes.Black, 285, 340)

        'Bank
        ev.Graphics.DrawString("Bank..................................البنك", myFont, Brushes.Black, 45, 340)

        'Being
        ev.Graphics.DrawString("Being..................................................................................................................................وذلك عن", myFont, Brushes.Black, 45, 370)

        'Accountent
        ev.Graphics.DrawString("Accountant........................المحاسب", myFont, Brushes.Black, 45, 440)

        'Receiver Signature
        ev.Graphics.DrawString("Receiver's Signature...............................توقيع المستلم", myFont, Brushes.Black, 385, 440)

        'print
        ev.Graphics.DrawString(Now & " - User: ", myFont, Brushes.Black, 45, 530)

        myFont = New Font("Arial", 25, FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' The number shown follows cboName's selection, not the grid's current cell.
    ''' </summary>
    Private Sub dgCus_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCus.CurrentCellChanged
        On Error Resume Next
        ' SelectedIndex indexes the table's view, which a click on the grid's column header sorts.
        ' With no selection the index is -1, and the error this raises is skipped, so the label
        ' keeps its old text.
        lblNo.Text = dsCus.Tables(0).DefaultView(cboName.SelectedIndex).Item("fldCus")
    End Sub

    Private Sub cboMethod_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs)

    End Sub
End Class
