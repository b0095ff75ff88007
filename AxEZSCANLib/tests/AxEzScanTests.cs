namespace AxEZSCANLib.Tests
{
    using Xunit;

    public class AxEzScanTests
    {
        [Fact]
        public void WithoutAComponentPropertiesAndMethodsThrow()
        {
            using (AxEzScan scan = new AxEzScan())
            {
                // Neither EndInit nor handle creation has run, so the host holds no component.
                Assert.Throws<AxHost.InvalidActiveXStateException>(() => scan.PixelType);
                Assert.Throws<AxHost.InvalidActiveXStateException>(() => scan.StartScan(0));
            }
        }

        [Fact]
        public void ClosedDSReachesAHandler()
        {
            using (AxEzScan scan = new AxEzScan())
            {
                ((System.ComponentModel.ISupportInitialize)scan).EndInit();
                bool closed = false;
                scan.ClosedDS += (sender, e) => closed = true;
                scan.CloseDS();
                Assert.True(closed);
            }
        }

        [Fact]
        public void BandDataHandsBackTheStringsAHandlerChanged()
        {
            using (AxEzScan scan = new AxEzScan())
            {
                scan.BandData += (sender, e) => { e.pDatInfo = "info"; e.pDat = "data"; };
                string info = "", data = "";
                // Raised straight on the multicaster, so no component is needed; the ref arguments
                // carry the handler's values back.
                new AxEzScanEventMulticaster(scan).BandData(0, 1, 1, 1, ref info, ref data);
                Assert.Equal("info", info);
                Assert.Equal("data", data);
            }
        }

        [Fact]
        public void DisposingTheEventProviderDisconnectsItsHandlers()
        {
            ScannerStandIn.Scanner scanner = new ScannerStandIn.Scanner();
            System.Type type = typeof(EZSCANLib._DEzScanEvents_Event).Assembly.GetType("EZSCANLib._DEzScanEvents_EventProvider");
            object provider = System.Activator.CreateInstance(type, scanner);
            int ended = 0;
            ((EZSCANLib._DEzScanEvents_Event)provider).EndScan += (result, page) => ended++;
            // StartScan fires EndScan even when no page loads, so only the connection decides the
            // count: one before Dispose, none after.
            scanner.StartScan(0);
            ((System.IDisposable)provider).Dispose();
            scanner.StartScan(0);
            Assert.Equal(1, ended);
        }
    }
}
