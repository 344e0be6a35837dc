/*
 * Shows Form1 against a TestBoard and checks that the bytes written to the board are all 77. It
 * also checks that the two answered bytes appear on Label1 as volts scaled by Uref.
 */
using UsbIo.Tests;
using Xunit;

namespace Project1.Tests
{
	public class Form1Tests
	{
		const string Driver = "{B32355F1-DADC-4790-8B77-2AF7BDF32902}";

		[Fact]
		public void EachTickAsksForAConversionAndTheTwoBytesReadShowAsVoltsOfUref()
		{
			using (TestBoard board = new TestBoard(Driver))
			using (Form1 form = new Form1())
			{
				form.Show();
				Assert.True(TestBoard.PumpUntil(() => board.Written().Length >= 2));
				Assert.All(board.Written(), request => Assert.Equal(77, request));
				board.Answer(0xFF, 0x0F);
				Assert.True(TestBoard.PumpUntil(() => form.Label1.Text == "2.048 V"));
				// With Uref emptied, the same reading must show zero volts.
				form.TB_Uref.Text = "";
				board.Answer(0xFF, 0x0F);
				Assert.True(TestBoard.PumpUntil(() => form.Label1.Text == "0.000 V"));
			}
		}
	}
}
