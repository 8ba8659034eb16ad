Namespace BrateNo
''' <summary>
''' Legal descriptions of one document in rptIndexByReceptionLglSize: rptSubIRLegals with its columns
''' widened to the legal-paper report.
''' </summary>
Public Class rptSubIRLegalsLglSize
    Inherits rptSubIRLegals

    Public Sub New()
        MyBase.New()
        ' Each column with its heading, then the custom fields' line.
        Widen(0.0!, 0.663399!, Label, txtLot)
        Widen(0.746324!, 0.663399!, Label1, txtBlock)
        Widen(1.492647!, 1.658497!, Label2, TextBox)
        Widen(3.234069!, 2.653595!, Label3, TextBox1)
        Widen(5.970588!, 0.663399!, Label4, TextBox2)
        Widen(6.716912!, 0.663399!, Label5, TextBox3)
        Widen(7.463235!, 0.580474!, Label6, TextBox4)
        Widen(8.126634!, 4.560866!, Label7, TextBox5)
        Widen(0.0!, 1.160948!, lblCust1)
        Widen(1.160948!, 2.985294!, txtCust1)
        Widen(4.229167!, 1.160948!, lblCust2)
        Widen(5.390114!, 2.985294!, txtCust2)
        Widen(8.458333!, 1.160948!, lblCust3)
        Widen(9.619281!, 2.985294!, txtCust3)
        txtNotes.Width = 12.0625!
        PrintWidth = 12.6875!
    End Sub

End Class
End Namespace
