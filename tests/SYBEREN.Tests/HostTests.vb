''' <summary>The host stand-in: the sample flowsheet read through the object model late-bound.</summary>
Public Class HostTests

    <Fact>
    Public Sub SampleListsItsBlocksLateBound()
        Using h As New Harness()
            Dim flowsheet As Object = h.Flowsheet
            Dim types As New List(Of String)
            For Each block In flowsheet.Blocks
                Assert.Same(block, flowsheet.Blocks(block.GetPath))
                types.Add(block.TypeName)
            Next
            Assert.Contains("gas_valve", types)
            Assert.Contains("ionx_mix_nr3", types)
            Assert.Contains("p_control", types)
            Assert.Equal("gLayer", flowsheet.Resolve("GasBed.Layer(1)").TypeName)
        End Using
    End Sub

End Class
