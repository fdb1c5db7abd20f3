/*
 * Checks CampLib's conversions between codes or millisecond campaign times and display text,
 * mostly as round trips, with days shown one-based. Fixed cases check the fallbacks for unknown
 * input: empty text, -1, a number as text or a default the caller gives.
 */
using System.Linq;
using Xunit;

namespace F4Utils.Tests
{
	// Tests of CampLib's time, code-to-text and helper members.
	public class CampLibTests
	{
		private readonly CampLib L = new CampLib();

		[Fact]
		public void CampaignTime_ToText()
		{
			// 1 day, 3 h, 15 min, 21 s and 234 ms after the start: day 2, 03:15:21.234.
			const uint t = 98121234;
			// GetTimeDay shows no milliseconds, so it is given the whole-second value 98121000.
			Assert.Equal("2, 03:15:21", L.GetTimeDay(98121000));
			Assert.Equal("2, 03:15:21:234", L.GetTimeDaySolderaSec(t));
			Assert.Equal("03:15:21", L.GetTime(t));
			Assert.Equal("15:21", L.GetTimeNoHour(t));
			Assert.Equal("2", L.GetDay(t));
			Assert.Equal("03", L.GetHour(t));
			Assert.Equal("15", L.GetMin(t));
			Assert.Equal("21", L.GetSec(t));
			Assert.Equal("234", L.GetSolderaSec(t));
			Assert.Equal("1, 01:30:00", L.GetTimeDay(5400000));
		}

		/// <summary>
		/// 86400000 ms is exactly one day and 89999000 is one day plus 3599 s, so both read as day
		/// 2, hour 00.
		/// </summary>
		[Theory]
		[InlineData(86400000u, "2, 00:00:00")]
		[InlineData(89999000u, "2, 00:59:59")]
		public void CampaignTime_HourTwentyFourIsTheNextDay(uint t, string text)
		{
			Assert.Equal(text, L.GetTimeDay(t));
			Assert.Equal(text + ":000", L.GetTimeDaySolderaSec(t));
			Assert.Equal("2", L.GetDay(t));
			Assert.Equal("00", L.GetHour(t));
		}

		[Fact]
		public void CampaignTime_FromText()
		{
			// One day, 3 h, 15 min and 20 s: 86400000 + 10800000 + 900000 + 20000 = 98120000,
			// since day 2 counts one full day.
			Assert.Equal(98120000, L.TimeToInteger("2, 03:15:20"));
			Assert.Equal(11720000, L.TimeToInteger("03:15:20"));
			// The second argument is only the fallback for unreadable text, so a readable string
			// ignores it.
			Assert.Equal(98120000, L.TimeToInteger("2, 03:15:20", 7));
			Assert.Equal(98120000u, L.TimesToInteger("2", "03", "15", "20"));
			Assert.Equal(98120234u, L.TimesToInteger("2", "03", "15", "20", "234"));
			Assert.Equal(11720000u, L.TimesToInteger("0", "03", "15", "20"));
		}

		[Fact]
		public void CampaignTime_TextRoundTrip()
		{
			// Every 7 s over three days: the text GetTimeDay and GetTime give parses back to the
			// same whole-second time.
			for (uint t = 0; t < 3u * 86400000; t += 7000)
			{
				// GetTime drops the day, so only the time within the day, t % 86400000, comes
				// back.
				Assert.Equal((int)t, L.TimeToInteger(L.GetTimeDay(t)));
				Assert.Equal((int)(t % 86400000), L.TimeToInteger(L.GetTime(t)));
			}
		}

		[Fact]
		public void CampaignTime_UnreadableText()
		{
			Assert.Equal(0, L.TimeToInteger("noon"));
			Assert.Equal(42, L.TimeToInteger("noon", 42));
			// Past int.MaxValue ms (about 24.8 days) the checked sum overflows.
			Assert.Equal(0, L.TimeToInteger("30, 00:00:00"));
			// TimesToInteger has no default to fall back to, so an hour of -1 ends in
			// OverflowException.
			Assert.Throws<System.OverflowException>(() => L.TimesToInteger("1", "-1", "0", "0"));
		}

		[Fact]
		public void Actions_CodeAndTextRoundTrip()
		{
			for (int a = -1; a <= 26; a++)
				Assert.Equal(a, L.ActionInteger(L.ActionString(a)));
			Assert.Equal("S&D", L.ActionString(16));
			Assert.Equal(2, L.ActionInteger("Assemble"));
			Assert.Equal("", L.ActionString(99));
			Assert.Equal(-1, L.ActionInteger("unknown"));
			Assert.Equal("CAP", L.WpActionString(12));
		}

		[Fact]
		public void Formations_CodeAndTextRoundTrip()
		{
			for (int f = -1; f <= 7; f++)
				Assert.Equal(f, L.FormationInteger(L.FormationString(f)));
			Assert.Equal("Arrowhead", L.FormationString(7));
			Assert.Equal(-1, L.FormationInteger("Finger"));
			// GroundFormationInteger returns the code as text, so it is compared with
			// g.ToString().
			foreach (int g in new[] { 0, 1, 3, 4, 5, 6 })
				Assert.Equal(g.ToString(), L.GroundFormationInteger(L.GroundFormationString(g)));
			Assert.Equal("-1", L.GroundFormationInteger("SQUARE"));
			for (int o = 0; o <= 12; o++)
				Assert.Equal(o, L.OrdersInteger(L.OrdersString(o)));
		}

		[Fact]
		public void Types_TextRoundTrip()
		{
			// Each type name TypeToString gives maps back to its own code in the same branch.
			var bad = new System.Text.StringBuilder();
			// 8 × 14 × 60 = 6720 combinations of d, c and t; failures are gathered so that one
			// assert reports them all.
			for (byte d = 0; d <= 7; d++)
				for (byte c = 0; c <= 13; c++)
					for (byte t = 1; t <= 60; t++)
					{
						string s = L.TypeToString(d, c, t);
						// Empty text and numeric text, as for type 10 below, are skipped.
						if (s == "" || char.IsDigit(s[0])) continue;
						if (L.TypeToInteger(d, c, s) != t) bad.Append($"{d}/{c}/{t} {s} -> {L.TypeToInteger(d, c, s)}; ");
					}
			Assert.Equal("", bad.ToString());
			Assert.Equal("Airplane", L.TypeToString(2, 7, 1));
			Assert.Equal("10", L.TypeToString(2, 7, 10));
			Assert.Equal(-1, L.TypeToInteger(2, 7, "Zeppelin"));
			Assert.Equal(-1, L.TypeToInteger(2, 9, "Fog"));
		}

		[Fact]
		public void OtherCodes_ToText()
		{
			Assert.Equal("Air", L.DomainToString(2));
			Assert.Equal("Unknown", L.DomainToString(9));
			Assert.Equal("Vehicle", L.ClassToString(7));
			Assert.Equal("VIPER", L.ModeToString(3));
			Assert.Equal("9", L.ModeToString(9));
			Assert.Equal("DTANK1", L.VisTypeToString(108));
			Assert.Equal("Weapon", L.FtypeToString(6));
			Assert.Equal("Ground Weapon", L.WpndomainToString(1));
			Assert.Equal("HARM", L.WpnclassToString(7));
			Assert.Equal("ENGAGE_AIR", L.Tactics(1));
		}

		[Fact]
		public void Ordinals_Names_Bits_Distance()
		{
			// 11, 12 and 13 take "th" though they end in 1, 2 and 3, and 112 follows its last two
			// digits.
			Assert.Equal(new[] { "st", "nd", "rd", "th", "th", "th", "th", "st", "th" },
				new[] { 1, 2, 3, 4, 11, 12, 13, 21, 112 }.Select(L.GetNumExt).ToArray());
			// FixName keeps the characters before the first NUL, and an empty array gives null.
			Assert.Equal("Alpha", L.FixName("Alpha\0junk".ToCharArray()));
			Assert.Null(L.FixName(new char[0]));
			Assert.Equal(3, L.BitToInt(true, true));
			Assert.Equal(2, L.BitToInt(false, true));
			Assert.True(L.HaveDepart(5));
			Assert.False(L.HaveDepart(2));
			Assert.True(L.HaveTaget(2));
			Assert.False(L.HaveTaget(1));
			Assert.Equal(5.0, L.GridDistance(1, 1, 4, 5));
		}
	}
}
