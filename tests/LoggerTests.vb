Imports System.IO
Imports Xunit
Imports CommonDll

''' <summary>
''' The Data Logger tab (CommonDll's Pnl_Logger) as the panels drive it: Start, then on each tick
''' Data_Registration while DataRegCompleted is False, then SaveCsvFile from File > Save as.
''' </summary>
Public Class LoggerTests

    <Fact>
    Public Sub RowsThroughEachFormThePanelsUseAndTheirCsv()
        Using form As New Form, logger As New Pnl_Logger With {._UnitOfMeasure = "[µA]"}
            form.Controls.Add(logger)
            form.Show()
            DataRegCompleted = True ' as the panels set it when they start
            logger.Btn_StartLogger.PerformClick()
            Dim faults As New ArrayList From {True, False, 1}
            ' The argument lists of 008 and 013; 001, 011 and 012; 017; 009.
            For Each values As Object() In {New Object() {faults, "12.5"}, New Object() {faults, New ArrayList From {0}, "1,5", "-3.0"},
                                             New Object() {faults, "1", "2", "3", "4"}, New Object() {}}
                If Not DataRegCompleted Then logger.Data_Registration(values)
            Next
            logger.Btn_StartLogger.PerformClick()
            Assert.True(DataRegCompleted)
            logger.Data_Registration(faults, "9")
            Assert.Equal({",True,False,1,12.5", ",True,False,1,0,""1,5"",-3.0", ",True,False,1,1,2,3,4", ""}, logger.Rows.Select(Function(r) r.Substring(19)))
            Assert.All(logger.Rows, Sub(r) DateTime.ParseExact(r.Substring(0, 19), "yyyy-MM-dd HH:mm:ss", Nothing))
            Assert.Equal(4, logger.LB_Samples.Items.Count)
            ' A panel whose timer stops sets the caption back to "Start": the next click starts again.
            logger.Btn_StartLogger.PerformClick()
            logger.Btn_StartLogger.Text = "Start"
            logger.Btn_StartLogger.PerformClick()
            Assert.False(DataRegCompleted)
            logger.Btn_StartLogger.PerformClick()

            Dim csv As String = Path.GetTempFileName
            Try
                Assert.True(logger.SaveCsvFile(csv))
                Assert.Equal({"Time,[µA]"}.Concat(logger.Rows), File.ReadAllLines(csv))
            Finally
                File.Delete(csv)
            End Try
            ' A file that can't be written (here a folder) gives False.
            Assert.False(logger.SaveCsvFile(Path.GetTempPath))
        End Using
    End Sub

End Class
