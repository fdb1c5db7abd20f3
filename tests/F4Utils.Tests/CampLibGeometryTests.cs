/*
 * Each case calls one CampLib helper on fixed inputs, and doubles must match to 9 decimal places.
 */
using System;
using Xunit;

namespace F4Utils.Tests
{
    /// <summary>GetDistFeet, GetBearingFeet and SpacingString, against values worked out by hand.</summary>
    public class CampLibGeometryTests
    {
        private readonly CampLib L = new CampLib();

        [Fact]
        public void GetDistFeetIsStraightLine()
        {
            // Differences of 300 and 400 give 500, a 3-4-5 triangle.
            Assert.Equal(500.0, L.GetDistFeet(100, 200, 400, 600), 9);
        }

        /// <summary>
        /// Bearings run clockwise from north, so the last row, 1000 west and 1000 north, gives 315.
        /// </summary>
        [Theory]
        [InlineData(0, 0, 0, 1000, 0)]        // due north (x grows)
        [InlineData(0, 0, 1000, 0, 90)]       // due east (y grows)
        [InlineData(0, 0, 0, -1000, 180)]
        [InlineData(0, 0, -1000, 1000, 315)]  // north-west
        public void GetBearingFeetTakesEastThenNorth(double y1, double x1, double y2, double x2, double expected)
        {
            Assert.Equal(expected, L.GetBearingFeet(y1, x1, y2, x2), 9);
        }

        /// <summary>
        /// 8 falls just past the signed 4-bit range of -8 to 7, so it gives empty text.
        /// </summary>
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
