Imports System.Reflection
Imports System.Windows.Forms
Imports BravoNor

''' <summary>
''' Le finestre di prova di BravoNor si aprono, ognuna con i suoi pulsanti. Non si preme nulla: diversi
''' pulsanti vanno a indirizzi fissi.
''' </summary>
Public Class FinestreDiProvaTests

    Friend Shared Iterator Function Controlli(ByVal c As Control) As IEnumerable(Of Control)
        For Each figlio As Control In c.Controls
            Yield figlio
            For Each nipote In Controlli(figlio)
                Yield nipote
            Next
        Next
    End Function

    <Fact>
    Public Sub OgniFinestraDiProvaSiApreConISuoiPulsanti()
        For Each f As Form In {New frmAlboSmartWStest, New frmChilkatMailTest, New frmLanrarenTestWs, New frmSapTest, New frmTestPDf, New frmZaldeno,
                               New JalriLioWsTest, New LorlavioWsTest, New ObviDexTest, New PelbelixTest, New fmcChilKatFtpTest}
            Using f
                f.Show()
                Application.DoEvents()
                Assert.True(f.Visible, f.Name)
                ' i pulsanti che la finestra dichiara sono tutti mostrati
                Dim dichiarati = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                    Where(Function(c) GetType(Button).IsAssignableFrom(c.FieldType)).Select(Function(c) c.GetValue(f)).ToList()
                Assert.NotEmpty(dichiarati)
                Dim mostrati = Controlli(f).OfType(Of Button)().Where(Function(b) b.Visible).ToList()
                Assert.All(dichiarati, Sub(b) Assert.Contains(DirectCast(b, Button), mostrati))
                f.Close()
            End Using
        Next
    End Sub
End Class
