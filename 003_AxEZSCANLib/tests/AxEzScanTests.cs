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
                new AxEzScanEventMulticaster(scan).BandData(0, 1, 1, 1, ref info, ref data);
                Assert.Equal("info", info);
                Assert.Equal("data", data);
            }
        }
    }
}
