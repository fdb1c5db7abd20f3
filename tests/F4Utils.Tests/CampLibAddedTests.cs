using System;
using Xunit;

namespace F4Utils.Tests
{
    /// <summary>The members added to CampLib for the planner, against values worked out by hand.</summary>
    public class CampLibAddedTests
    {
        private readonly CampLib L = new CampLib();

        [Fact]
        public void UnitConstantsAgree()
        {
            // 1 NM = 1.852 km = 1.852 * 3280.84 ft = 6076.116 ft; 180 degrees = pi radians.
            Assert.Equal(6076.116, CampLib.NM_TO_KM * CampLib.KM_TO_FT, 3);
            Assert.Equal(CampLib.FEET_PER_METER * 1000, CampLib.FEET_PER_KM, 6);
            Assert.Equal(Math.PI, 180 * CampLib.DTR, 12);
            // 300 kt = 300 * 1.68781 ft/s = 506.343 ft/s.
            Assert.Equal(506.343, 300 * CampLib.KNOTS_TO_FTPSEC, 3);
        }

        [Fact]
        public void GetDistFeetIsStraightLine()
        {
            Assert.Equal(500.0, L.GetDistFeet(100, 200, 400, 600), 9);
        }

        [Theory]
        [InlineData(0, 0, 0, 1000, 0)]        // due north (x grows)
        [InlineData(0, 0, 1000, 0, 90)]       // due east (y grows)
        [InlineData(0, 0, 0, -1000, 180)]
        [InlineData(0, 0, -1000, 1000, 315)]  // north-west
        public void GetBearingFeetTakesEastThenNorth(double y1, double x1, double y2, double x2, double expected)
        {
            Assert.Equal(expected, L.GetBearingFeet(y1, x1, y2, x2), 9);
        }

        [Theory]
        [InlineData(-8, "Close")]
        [InlineData(0, "Normal")]
        [InlineData(7, "Wide")]
        [InlineData(8, "")]
        public void SpacingStringCoversTheNibbleRange(int spacing, string expected)
        {
            Assert.Equal(expected, L.SpacingString(spacing));
        }
    }
}
