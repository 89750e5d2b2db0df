/*
 * Checks the .NET wrappers of the 3D and 2D viewer controls when no native control is attached.
 * Each event test subscribes to every event of a wrapper and then feeds values through that
 * wrapper's event multicaster, whose methods mirror the native event interfaces. The multicaster
 * raises the wrapper's matching event with the wrapper as sender and the values in the event
 * arguments. The last test shows that an unattached wrapper throws InvalidActiveXStateException
 * for property reads and method calls alike, and that the exception text names the member.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using AxCalroRix;
using Xunit;

namespace AxCalroRix.Tests
{
    /// <summary>
    /// The viewer wrappers under Mono: no control attaches, events fired through the multicasters
    /// reach the form's handlers, and members called before attaching throw.
    /// </summary>
    public class ViewerTests
    {
        [Fact]
        public void Viewer3DEventsReachTheirHandlersWithTheirValues()
        {
            // The wrapper is never sited on a form or created, so no native control is behind it,
            // and disposing it needs nothing more.
            using (var view = new AxTeltaRen3D())
            {
                // Each handler appends one formatted line, so the list records both the order in
                // which events fired and the values each one carried.
                var seen = new List<string>();
                // s == view prints True only when the sender is the wrapper itself rather than the
                // multicaster, which is why the expected list starts with "True down".
                view.MouseDownEvent += (s, e) => seen.Add($"{s == view} down {e.button} {e.x} {e.y}");
                view.MouseMoveEvent += (s, e) => seen.Add($"move {e.key} {e.x} {e.y}");
                view.MouseSelection += (s, e) => seen.Add($"selection {e.key} {e.x} {e.y} {e.selection}");
                view.MouseOn += (s, e) => seen.Add($"on {e.key} {e.x} {e.y} {e.selection}");
                view.MouseUpEvent += (s, e) => seen.Add($"up {e.button} {e.x} {e.y}");
                view.WindowSelectionEvent += (s, e) => seen.Add($"window {e.key} {e.box} {e.selection}");
                // The multicaster is built from the wrapper after the handlers are subscribed, so
                // every call below already has a handler to reach.
                var viewer = new AxTeltaRen3DEventMulticaster(view);

                // Each call gets its own distinct values, so a swapped argument or an event routed
                // to the wrong handler changes the expected strings.
                viewer.MouseDown(1, 10, 20);
                viewer.MouseMove(2, 11, 21);
                viewer.MouseSelection(3, 12, 22, "s");
                viewer.MouseOn(4, 13, 23, "o");
                viewer.MouseUp(5, 14, 24);
                viewer.WindowSelection(6, "b", "w");

                // The expected order is the call order, which holds only if each event is raised
                // synchronously inside its multicaster call.
                Assert.Equal(new[] { "True down 1 10 20", "move 2 11 21", "selection 3 12 22 s", "on 4 13 23 o", "up 5 14 24", "window 6 b w" }, seen);
            }
        }

        [Fact]
        public void Viewer2DEventsReachTheirHandlersWithTheirValues()
        {
            using (var view = new AxTeltaRen2D())
            {
                var seen = new List<string>();
                view.MouseDownEvent += (s, e) => seen.Add($"{s == view} down {e.button} {e.x} {e.y}");
                // PlusProche passes its four object arguments through unchanged, so the strings
                // "c", "p", "v" and "a" print as given.
                view.PlusProche += (s, e) => seen.Add($"nearest {e.t} {e.pC} {e.pP} {e.v} {e.a}");
                view.MouseMoveEvent += (s, e) => seen.Add($"move {e.x} {e.y}");
                view.MouseUpEvent += (s, e) => seen.Add($"up {e.button} {e.x} {e.y}");
                view.MouseSelection += (s, e) => seen.Add($"selection {e.selection}");
                view.MouseOn += (s, e) => seen.Add($"on {e.m_On}");
                view.MouseSelectionDblClick += (s, e) => seen.Add($"double {e.m_On}");
                // MouseLeave carries no values, so only the sender can be checked.
                view.MouseLeaveEvent += (s, e) => seen.Add($"{s == view} leave");
                view.MouseSelection2 += (s, e) => seen.Add($"selection2 {e.key} {e.x} {e.y} {e.selection}");
                view.WindowSelectionEvent += (s, e) => seen.Add($"window {e.key} {e.rect} {e.selection}");
                view.MouseOn2 += (s, e) => seen.Add($"on2 {e.key} {e.x} {e.y} {e.selection}");
                // The sbyte key flags print as plain 1 or 0.
                view.KeyDownEvent += (s, e) => seen.Add($"keydown {e.keyValue} {e.controlDown} {e.altDown} {e.shiftDown}");
                view.KeyUpEvent += (s, e) => seen.Add($"keyup {e.keyValue} {e.controlDown} {e.altDown} {e.shiftDown}");
                var viewer = new AxTeltaRen2DEventMulticaster(view);

                viewer.MouseDown(1, 1.5, 2.5);
                viewer.PlusProche(0.5, "c", "p", "v", "a");
                viewer.MouseMove(3.5, 4.5);
                viewer.MouseUp(2, 5.5, 6.5);
                viewer.MouseSelection("s");
                viewer.MouseOn("o");
                viewer.MouseSelectionDblClick("d");
                viewer.MouseLeave();
                viewer.MouseSelection2(3, 7.5, 8.5, "s2");
                viewer.WindowSelection(4, "r", "w");
                viewer.MouseOn2(5, 9.5, 10.5, "o2");
                viewer.KeyDown(65, 1, 0, 1);
                viewer.KeyUp(66, 0, 1, 0);

                Assert.Equal(new[]
                {
                    "True down 1 1.5 2.5", "nearest 0.5 c p v a", "move 3.5 4.5", "up 2 5.5 6.5", "selection s", "on o",
                    "double d", "True leave", "selection2 3 7.5 8.5 s2", "window 4 r w", "on2 5 9.5 10.5 o2",
                    "keydown 65 1 0 1", "keyup 66 0 1 0",
                }, seen);
            }
        }

        [Fact]
        public void MembersCalledBeforeTheControlIsAttachedThrowNamingThemselves()
        {
            using (var view = new AxTeltaRen3D())
            using (var bitmap = new AxEFIGLBitmap())
            {
                // Assert.Throws needs exactly this exception type, so a subclass or another
                // exception fails the test; the property getter fails here because nothing is
                // attached.
                var get = Assert.Throws<AxHost.InvalidActiveXStateException>(() => view.MouseMode);
                Assert.Contains("MouseMode", get.ToString());
                // A method call on another wrapper type fails the same way and names setPosition.
                var call = Assert.Throws<AxHost.InvalidActiveXStateException>(() => bitmap.setPosition(1, 2, 3));
                Assert.Contains("setPosition", call.ToString());
            }
        }
    }
}
