/*
 * Drives AxNumLEDEventMulticaster by hand, calling its methods as the control would. The tests
 * check that each call raises the matching event on the AxNumLED, in order and with its arguments,
 * and that changes made by key handlers come back through the ref parameters. They also check that
 * reading or writing a property throws an exception naming that property while no control is
 * attached.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using Xunit;

namespace AxNUMLEDLib.Tests
{
	/// <summary>
	/// Mono's AxHost hosts no ActiveX control: the AxNumLED here has none attached, and the
	/// multicaster is called as the control would call it.
	/// </summary>
	public class AxNumLEDTests
	{
		[Fact]
		public void MulticasterRaisesEachEventOnTheAxNumLEDWithItsArguments()
		{
			using (AxNumLED led = new AxNumLED())
			{
				List<string> raised = new List<string>();
				// Each handler logs by sender, so an event raised from any object other than led
				// gives a different string and fails the assertion.
				led.ClickEvent += (sender, e) => raised.Add(sender == led ? "Click" : "Click from another sender");
				led.DblClick += (sender, e) => raised.Add(sender == led ? "DblClick" : "DblClick from another sender");
				led.MouseDownEvent += (sender, e) => raised.Add($"MouseDown {e.button} {e.shift} {e.x} {e.y}");
				led.MouseMoveEvent += (sender, e) => raised.Add($"MouseMove {e.button} {e.shift} {e.x} {e.y}");
				led.MouseUpEvent += (sender, e) => raised.Add($"MouseUp {e.button} {e.shift} {e.x} {e.y}");
				led.KeyDownEvent += (sender, e) => raised.Add($"KeyDown {e.keyCode} {e.shift}");
				led.KeyPressEvent += (sender, e) => raised.Add($"KeyPress {e.keyAscii}");
				led.KeyUpEvent += (sender, e) => raised.Add($"KeyUp {e.keyCode} {e.shift}");
				AxNumLEDEventMulticaster control = new AxNumLEDEventMulticaster(led);
				// Each key gets its own value, so the last assertion can tell which ref argument
				// came back from which event.
				short keyDown = 65, keyAscii = 97, keyUp = 66;

				control.Click();
				control.DblClick();
				control.MouseDown(1, 2, 30, 40);
				control.MouseMove(0, 1, 31, 41);
				control.MouseUp(2, 4, 32, 42);
				control.KeyDown(ref keyDown, 1);
				control.KeyPress(ref keyAscii);
				control.KeyUp(ref keyUp, 2);

				Assert.Equal(new[] { "Click", "DblClick", "MouseDown 1 2 30 40", "MouseMove 0 1 31 41", "MouseUp 2 4 32 42", "KeyDown 65 1", "KeyPress 97", "KeyUp 66 2" }, raised);
				// These handlers only read their arguments, so the ref values must come back as
				// they were passed in.
				Assert.Equal(new short[] { 65, 97, 66 }, new[] { keyDown, keyAscii, keyUp });
			}
		}

		[Fact]
		public void KeyHandlersChangeTheKeyThatTheControlSees()
		{
			using (AxNumLED led = new AxNumLED())
			{
				led.KeyDownEvent += (sender, e) => e.keyCode = 0;
				led.KeyPressEvent += (sender, e) => e.keyAscii = 65;
				// Each handler makes a different change, so the result 0, 65, 41 shows that each
				// ref value comes from its own event's arguments; for example, 40 incremented
				// gives 41.
				led.KeyUpEvent += (sender, e) => e.keyCode++;
				AxNumLEDEventMulticaster control = new AxNumLEDEventMulticaster(led);
				short keyDown = 13, keyAscii = 97, keyUp = 40;

				control.KeyDown(ref keyDown, 0);
				control.KeyPress(ref keyAscii);
				control.KeyUp(ref keyUp, 0);

				Assert.Equal(new short[] { 0, 65, 41 }, new[] { keyDown, keyAscii, keyUp });
			}
		}

		[Fact]
		public void PropertiesThrowNamingThemWhileNoControlIsAttached()
		{
			using (AxNumLED led = new AxNumLED())
			{
				AxHost.InvalidActiveXStateException read = Assert.Throws<AxHost.InvalidActiveXStateException>(() => led.Digits);
				AxHost.InvalidActiveXStateException written = Assert.Throws<AxHost.InvalidActiveXStateException>(() => led.Value = 1);

				// ToString includes the message, so each property name must appear in it, for a
				// read and for a write.
				Assert.Contains("Digits", read.ToString());
				Assert.Contains("Value", written.ToString());
			}
		}
	}
}
