/*
 * Tests the path from each wrapper's multicaster to the handlers attached on the wrapper, without
 * a live control. Each test attaches handlers that record the event name through Raised and check
 * every argument against shared constants and holder objects. It then calls the multicaster
 * methods in a fixed order and compares the log with that order. Holders are checked with
 * Assert.Same, so the very object must arrive; plain values use Assert.Equal. Later tests check
 * that handler writes reach the caller through holders and the ref zoom percent, and that every
 * multicaster method runs with nothing attached.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using AxMSForms;
using MSForms;
using Xunit;

namespace AxMSForms.Tests
{
    /// <summary>
    /// Each test plays the ActiveX control's part, as there is no COM here: it calls the wrapper's
    /// own multicaster as the control would, then checks what the wrapper's handlers received.
    /// All tests share one class, so they run one at a time.
    /// </summary>
    public class WrapperEventTests
    {
        /// <summary>
        /// No two constants of the same type share a value. A multicaster that swapped two
        /// arguments, such as button and shift (1 and 2), fails an equality check instead of
        /// passing by chance.
        /// </summary>
        private const short Button = 1, Shift = 2, Number = 3;
        /// <summary>
        /// X and Y have fractional parts. A coordinate routed through an integer type would lose
        /// the .5 and fail Assert.Equal. The scroll tests reuse them as requestDx and requestDy.
        /// </summary>
        private const float X = 4.5f, Y = 5.5f;
        private const int SCode = 6, HelpContext = 7, Index = 8;
        /// <summary>
        /// Two different strings, so swapping source and helpFile in an error event is caught.
        /// </summary>
        private const string Source = "source", HelpFile = "help file";

        /// <summary>
        /// xUnit creates a new instance of the test class for each test, so every test gets fresh
        /// holders and an empty log. Holders are compared by identity: an argument object that
        /// copied a holder instead of keeping it fails Assert.Same.
        /// </summary>
        private readonly ReturnBoolean cancel = new ReturnBoolean();
        private readonly ReturnBoolean cancelDisplay = new ReturnBoolean();
        private readonly ReturnString description = new ReturnString();
        /// <summary>
        /// keyCode and keyAscii are distinct objects of one type. A KeyDown holder routed into
        /// KeyPress, or the reverse, fails the identity check.
        /// </summary>
        private readonly ReturnInteger keyCode = new ReturnInteger();
        private readonly ReturnInteger keyAscii = new ReturnInteger();
        private readonly ReturnEffect effect = new ReturnEffect();
        /// <summary>
        /// The actual scroll amounts are holders checked by identity. The requested amounts, X and
        /// Y, are plain values checked by equality.
        /// </summary>
        private readonly ReturnSingle actualDx = new ReturnSingle();
        private readonly ReturnSingle actualDy = new ReturnSingle();
        private readonly DataObject data = new DataObject();
        /// <summary>
        /// Passed as the control argument of Frame and MultiPage add, remove, drag and drop events,
        /// and checked with Assert.Same.
        /// </summary>
        private readonly Control child = new Control();
        /// <summary>
        /// Event names in the order the handlers ran. Each test ends by comparing it with an exact
        /// list, so a missing, extra, repeated or misrouted event fails.
        /// </summary>
        private readonly List<string> raised = new List<string>();

        /// <summary>
        /// Checks the sender before logging. A multicaster that sent itself or null as sender
        /// throws here, and the exception surfaces through the multicaster call and fails the test.
        /// </summary>
        private void Raised(object wrapper, object sender, string name)
        {
            Assert.Same(wrapper, sender);
            raised.Add(name);
        }

        /// <summary>
        /// Takes the error fields one by one so every wrapper's error argument type can share it.
        /// Values use Equal; description and cancelDisplay use Same.
        /// </summary>
        private void AssertError(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
            Assert.Equal(Number, number);
            Assert.Same(this.description, description);
            Assert.Equal(SCode, sCode);
            Assert.Equal(Source, source);
            Assert.Equal(HelpFile, helpFile);
            Assert.Equal(HelpContext, helpContext);
            Assert.Same(this.cancelDisplay, cancelDisplay);
        }

        /// <summary>
        /// Shared by every MouseDown, MouseMove and MouseUp check. Any page index the event also
        /// carries is checked by the caller.
        /// </summary>
        private void AssertMouse(short button, short shift, float x, float y)
        {
            Assert.Equal(Button, button);
            Assert.Equal(Shift, shift);
            Assert.Equal(X, x);
            Assert.Equal(Y, y);
        }

        /// <summary>
        /// Covers the fields that drag-over and drop-or-paste have in common. The caller checks
        /// what only one of them has: dragState or state, action, and any control field.
        /// </summary>
        private void AssertDrop(ReturnBoolean cancel, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            Assert.Same(this.cancel, cancel);
            Assert.Same(this.data, data);
            Assert.Equal(X, x);
            Assert.Equal(Y, y);
            Assert.Same(this.effect, effect);
            Assert.Equal(Shift, shift);
        }

        [Fact]
        public void CheckBoxEventsReachTheWrapperHandlers()
        {
            // No control handle is created here. The test builds the multicaster itself and calls
            // it the way the control would through the connection point.
            var checkBox = new AxCheckBox();
            checkBox.Change += (s, e) => Raised(checkBox, s, "Change");
            // Assert.Same shows that the argument object holds the caller's cancel holder, not a
            // copy.
            checkBox.DblClick += (s, e) => { Raised(checkBox, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            checkBox.Error += (s, e) => { Raised(checkBox, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            checkBox.KeyDownEvent += (s, e) => { Raised(checkBox, s, "KeyDown"); Assert.Same(keyCode, e.keyCode); Assert.Equal(Shift, e.shift); };
            checkBox.MouseUpEvent += (s, e) => { Raised(checkBox, s, "MouseUp"); AssertMouse(e.button, e.shift, e.x, e.y); };
            checkBox.BeforeDragOver += (s, e) => { Raised(checkBox, s, "BeforeDragOver"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Equal(fmDragState.fmDragStateOver, e.dragState); };

            var sink = new AxCheckBoxEventMulticaster(checkBox);
            sink.Change();
            sink.DblClick(cancel);
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyDown(keyCode, Shift);
            sink.MouseUp(Button, Shift, X, Y);
            // In BeforeDragOver the drag state sits between y and effect. fmDragStateOver is
            // checked by the handler outside AssertDrop.
            sink.BeforeDragOver(cancel, data, X, Y, fmDragState.fmDragStateOver, effect, Shift);

            // The log is checked right after the calls, so each handler must have run before its
            // multicaster call returned, and each call must have reached exactly the matching
            // handler.
            Assert.Equal(new[] { "Change", "DblClick", "Error", "KeyDown", "MouseUp", "BeforeDragOver" }, raised);
        }

        [Fact]
        public void ComboBoxEventsReachTheWrapperHandlers()
        {
            var comboBox = new AxComboBox();
            comboBox.ClickEvent += (s, e) => Raised(comboBox, s, "Click");
            comboBox.DblClick += (s, e) => { Raised(comboBox, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            // DropButtonClick, like Click, carries nothing but plain EventArgs.
            comboBox.DropButtonClick += (s, e) => Raised(comboBox, s, "DropButtonClick");
            comboBox.Error += (s, e) => { Raised(comboBox, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            // KeyPress carries only the keyAscii holder, with no shift state, unlike KeyDown and
            // KeyUp.
            comboBox.KeyPressEvent += (s, e) => { Raised(comboBox, s, "KeyPress"); Assert.Same(keyAscii, e.keyAscii); };
            comboBox.MouseDownEvent += (s, e) => { Raised(comboBox, s, "MouseDown"); AssertMouse(e.button, e.shift, e.x, e.y); };
            comboBox.BeforeDropOrPaste += (s, e) => { Raised(comboBox, s, "BeforeDropOrPaste"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Equal(fmAction.fmActionDragDrop, e.action); };

            var sink = new AxComboBoxEventMulticaster(comboBox);
            sink.Click();
            sink.DblClick(cancel);
            sink.DropButtonClick();
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyPress(keyAscii);
            sink.MouseDown(Button, Shift, X, Y);
            // Drop-or-paste takes the action right after cancel, where drag-over has data.
            sink.BeforeDropOrPaste(cancel, fmAction.fmActionDragDrop, data, X, Y, effect, Shift);

            Assert.Equal(new[] { "Click", "DblClick", "DropButtonClick", "Error", "KeyPress", "MouseDown", "BeforeDropOrPaste" }, raised);
        }

        [Fact]
        public void CommandButtonEventsReachTheWrapperHandlers()
        {
            var button = new AxCommandButton();
            button.ClickEvent += (s, e) => Raised(button, s, "Click");
            button.DblClick += (s, e) => { Raised(button, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            button.Error += (s, e) => { Raised(button, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            // KeyUp carries the keyCode holder and the shift value, the same pair as KeyDown.
            button.KeyUpEvent += (s, e) => { Raised(button, s, "KeyUp"); Assert.Same(keyCode, e.keyCode); Assert.Equal(Shift, e.shift); };
            button.MouseMoveEvent += (s, e) => { Raised(button, s, "MouseMove"); AssertMouse(e.button, e.shift, e.x, e.y); };
            button.BeforeDragOver += (s, e) => { Raised(button, s, "BeforeDragOver"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Equal(fmDragState.fmDragStateOver, e.dragState); };

            var sink = new AxCommandButtonEventMulticaster(button);
            sink.Click();
            sink.DblClick(cancel);
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyUp(keyCode, Shift);
            sink.MouseMove(Button, Shift, X, Y);
            sink.BeforeDragOver(cancel, data, X, Y, fmDragState.fmDragStateOver, effect, Shift);

            Assert.Equal(new[] { "Click", "DblClick", "Error", "KeyUp", "MouseMove", "BeforeDragOver" }, raised);
        }

        [Fact]
        public void FrameEventsReachTheWrapperHandlers()
        {
            var frame = new AxFrame();
            frame.ClickEvent += (s, e) => Raised(frame, s, "Click");
            frame.DblClick += (s, e) => { Raised(frame, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            frame.Error += (s, e) => { Raised(frame, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            frame.KeyDownEvent += (s, e) => { Raised(frame, s, "KeyDown"); Assert.Same(keyCode, e.keyCode); Assert.Equal(Shift, e.shift); };
            frame.MouseUpEvent += (s, e) => { Raised(frame, s, "MouseUp"); AssertMouse(e.button, e.shift, e.x, e.y); };
            // Frame's drop-or-paste adds a control argument. In the multicaster call it comes
            // right after cancel, before the action.
            frame.BeforeDropOrPaste += (s, e) => { Raised(frame, s, "BeforeDropOrPaste"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Same(child, e.control); Assert.Equal(fmAction.fmActionDragDrop, e.action); };
            // AddControl and RemoveControl carry only the control, which must be the same child
            // object.
            frame.AddControl += (s, e) => { Raised(frame, s, "AddControl"); Assert.Same(child, e.control); };
            frame.RemoveControl += (s, e) => { Raised(frame, s, "RemoveControl"); Assert.Same(child, e.control); };
            // The frame exposes LayoutEvent, ScrollEvent and ZoomEvent, while MultiPage names its
            // scroll and zoom events Scroll and Zoom.
            frame.LayoutEvent += (s, e) => Raised(frame, s, "Layout");
            // Scroll mixes both kinds of argument: the two actions and requested amounts arrive as
            // values, and the actual amounts as the caller's holders.
            frame.ScrollEvent += (s, e) =>
            {
                Raised(frame, s, "Scroll");
                Assert.Equal(fmScrollAction.fmScrollActionLineDown, e.actionX);
                Assert.Equal(fmScrollAction.fmScrollActionPageUp, e.actionY);
                Assert.Equal(X, e.requestDx);
                Assert.Equal(Y, e.requestDy);
                Assert.Same(actualDx, e.actualDx);
                Assert.Same(actualDy, e.actualDy);
            };

            var sink = new AxFrameEventMulticaster(frame);
            sink.Click();
            sink.DblClick(cancel);
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyDown(keyCode, Shift);
            sink.MouseUp(Button, Shift, X, Y);
            sink.BeforeDropOrPaste(cancel, child, fmAction.fmActionDragDrop, data, X, Y, effect, Shift);
            sink.AddControl(child);
            sink.RemoveControl(child);
            sink.Layout();
            // The actions are LineDown for x and PageUp for y, so swapping actionX and actionY
            // fails.
            sink.Scroll(fmScrollAction.fmScrollActionLineDown, fmScrollAction.fmScrollActionPageUp, X, Y, actualDx, actualDy);

            Assert.Equal(new[] { "Click", "DblClick", "Error", "KeyDown", "MouseUp", "BeforeDropOrPaste", "AddControl", "RemoveControl", "Layout", "Scroll" }, raised);
        }

        [Fact]
        public void LabelEventsReachTheWrapperHandlers()
        {
            var label = new AxLabel();
            label.ClickEvent += (s, e) => Raised(label, s, "Click");
            label.DblClick += (s, e) => { Raised(label, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            label.Error += (s, e) => { Raised(label, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            label.MouseDownEvent += (s, e) => { Raised(label, s, "MouseDown"); AssertMouse(e.button, e.shift, e.x, e.y); };
            label.BeforeDropOrPaste += (s, e) => { Raised(label, s, "BeforeDropOrPaste"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Equal(fmAction.fmActionDragDrop, e.action); };

            // The label multicaster is driven only with click, double-click, error, mouse-down and
            // drop calls; no key event is raised.
            var sink = new AxLabelEventMulticaster(label);
            sink.Click();
            sink.DblClick(cancel);
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.MouseDown(Button, Shift, X, Y);
            sink.BeforeDropOrPaste(cancel, fmAction.fmActionDragDrop, data, X, Y, effect, Shift);

            Assert.Equal(new[] { "Click", "DblClick", "Error", "MouseDown", "BeforeDropOrPaste" }, raised);
        }

        [Fact]
        public void ListBoxEventsReachTheWrapperHandlers()
        {
            var listBox = new AxListBox();
            listBox.Change += (s, e) => Raised(listBox, s, "Change");
            listBox.DblClick += (s, e) => { Raised(listBox, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            listBox.Error += (s, e) => { Raised(listBox, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            listBox.KeyPressEvent += (s, e) => { Raised(listBox, s, "KeyPress"); Assert.Same(keyAscii, e.keyAscii); };
            listBox.MouseMoveEvent += (s, e) => { Raised(listBox, s, "MouseMove"); AssertMouse(e.button, e.shift, e.x, e.y); };
            listBox.BeforeDragOver += (s, e) => { Raised(listBox, s, "BeforeDragOver"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Equal(fmDragState.fmDragStateOver, e.dragState); };

            var sink = new AxListBoxEventMulticaster(listBox);
            sink.Change();
            sink.DblClick(cancel);
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyPress(keyAscii);
            sink.MouseMove(Button, Shift, X, Y);
            // The list box shares the check box's drag-over layout, with the drag state before
            // effect.
            sink.BeforeDragOver(cancel, data, X, Y, fmDragState.fmDragStateOver, effect, Shift);

            Assert.Equal(new[] { "Change", "DblClick", "Error", "KeyPress", "MouseMove", "BeforeDragOver" }, raised);
        }

        [Fact]
        public void MultiPageEventsReachTheWrapperHandlersWithThePageIndex()
        {
            var multiPage = new AxMultiPage();
            // Every MultiPage handler that gets a page index checks that it equals Index, which is
            // 8.
            multiPage.ClickEvent += (s, e) => { Raised(multiPage, s, "Click"); Assert.Equal(Index, e.index); };
            multiPage.DblClick += (s, e) => { Raised(multiPage, s, "DblClick"); Assert.Equal(Index, e.index); Assert.Same(cancel, e.cancel); };
            multiPage.Error += (s, e) => { Raised(multiPage, s, "Error"); Assert.Equal(Index, e.index); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            // KeyUp has no page index: neither this handler nor the KeyUp call below passes one.
            multiPage.KeyUpEvent += (s, e) => { Raised(multiPage, s, "KeyUp"); Assert.Same(keyCode, e.keyCode); Assert.Equal(Shift, e.shift); };
            multiPage.MouseDownEvent += (s, e) => { Raised(multiPage, s, "MouseDown"); Assert.Equal(Index, e.index); AssertMouse(e.button, e.shift, e.x, e.y); };
            // MultiPage's drag-over names its drag state field state and adds a control. In the
            // call it follows the index as cancel, control, data.
            multiPage.BeforeDragOver += (s, e) => { Raised(multiPage, s, "BeforeDragOver"); Assert.Equal(Index, e.index); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Same(child, e.control); Assert.Equal(fmDragState.fmDragStateOver, e.state); };
            multiPage.AddControl += (s, e) => { Raised(multiPage, s, "AddControl"); Assert.Equal(Index, e.index); Assert.Same(child, e.control); };
            multiPage.RemoveControl += (s, e) => { Raised(multiPage, s, "RemoveControl"); Assert.Equal(Index, e.index); Assert.Same(child, e.control); };
            multiPage.LayoutEvent += (s, e) => { Raised(multiPage, s, "Layout"); Assert.Equal(Index, e.index); };
            multiPage.Scroll += (s, e) =>
            {
                Raised(multiPage, s, "Scroll");
                Assert.Equal(Index, e.index);
                Assert.Equal(fmScrollAction.fmScrollActionLineDown, e.actionX);
                Assert.Equal(fmScrollAction.fmScrollActionPageUp, e.actionY);
                Assert.Equal(X, e.requestDx);
                Assert.Equal(Y, e.requestDy);
                Assert.Same(actualDx, e.actualDx);
                Assert.Same(actualDy, e.actualDy);
            };

            var sink = new AxMultiPageEventMulticaster(multiPage);
            sink.Click(Index);
            sink.DblClick(Index, cancel);
            sink.Error(Index, Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyUp(keyCode, Shift);
            sink.MouseDown(Index, Button, Shift, X, Y);
            sink.BeforeDragOver(Index, cancel, child, data, X, Y, fmDragState.fmDragStateOver, effect, Shift);
            sink.AddControl(Index, child);
            sink.RemoveControl(Index, child);
            sink.Layout(Index);
            // The index comes first, then the same scroll arguments as the frame's.
            sink.Scroll(Index, fmScrollAction.fmScrollActionLineDown, fmScrollAction.fmScrollActionPageUp, X, Y, actualDx, actualDy);

            Assert.Equal(new[] { "Click", "DblClick", "Error", "KeyUp", "MouseDown", "BeforeDragOver", "AddControl", "RemoveControl", "Layout", "Scroll" }, raised);
        }

        [Fact]
        public void OptionButtonEventsReachTheWrapperHandlers()
        {
            var optionButton = new AxOptionButton();
            optionButton.ClickEvent += (s, e) => Raised(optionButton, s, "Click");
            optionButton.DblClick += (s, e) => { Raised(optionButton, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            optionButton.Error += (s, e) => { Raised(optionButton, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            optionButton.KeyDownEvent += (s, e) => { Raised(optionButton, s, "KeyDown"); Assert.Same(keyCode, e.keyCode); Assert.Equal(Shift, e.shift); };
            optionButton.MouseUpEvent += (s, e) => { Raised(optionButton, s, "MouseUp"); AssertMouse(e.button, e.shift, e.x, e.y); };
            // The drop-or-paste handler checks fmActionDragDrop separately, as AssertDrop does not
            // cover the action.
            optionButton.BeforeDropOrPaste += (s, e) => { Raised(optionButton, s, "BeforeDropOrPaste"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Equal(fmAction.fmActionDragDrop, e.action); };

            var sink = new AxOptionButtonEventMulticaster(optionButton);
            sink.Click();
            sink.DblClick(cancel);
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyDown(keyCode, Shift);
            sink.MouseUp(Button, Shift, X, Y);
            sink.BeforeDropOrPaste(cancel, fmAction.fmActionDragDrop, data, X, Y, effect, Shift);

            Assert.Equal(new[] { "Click", "DblClick", "Error", "KeyDown", "MouseUp", "BeforeDropOrPaste" }, raised);
        }

        [Fact]
        public void TextBoxEventsReachTheWrapperHandlers()
        {
            var textBox = new AxTextBox();
            textBox.Change += (s, e) => Raised(textBox, s, "Change");
            textBox.DblClick += (s, e) => { Raised(textBox, s, "DblClick"); Assert.Same(cancel, e.cancel); };
            // DropButtonClick comes between DblClick and Error in the expected log, matching the
            // call order.
            textBox.DropButtonClick += (s, e) => Raised(textBox, s, "DropButtonClick");
            textBox.Error += (s, e) => { Raised(textBox, s, "Error"); AssertError(e.number, e.description, e.sCode, e.source, e.helpFile, e.helpContext, e.cancelDisplay); };
            textBox.KeyUpEvent += (s, e) => { Raised(textBox, s, "KeyUp"); Assert.Same(keyCode, e.keyCode); Assert.Equal(Shift, e.shift); };
            textBox.MouseMoveEvent += (s, e) => { Raised(textBox, s, "MouseMove"); AssertMouse(e.button, e.shift, e.x, e.y); };
            textBox.BeforeDragOver += (s, e) => { Raised(textBox, s, "BeforeDragOver"); AssertDrop(e.cancel, e.data, e.x, e.y, e.effect, e.shift); Assert.Equal(fmDragState.fmDragStateOver, e.dragState); };

            var sink = new AxTextBoxEventMulticaster(textBox);
            sink.Change();
            sink.DblClick(cancel);
            sink.DropButtonClick();
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            sink.KeyUp(keyCode, Shift);
            sink.MouseMove(Button, Shift, X, Y);
            sink.BeforeDragOver(cancel, data, X, Y, fmDragState.fmDragStateOver, effect, Shift);

            Assert.Equal(new[] { "Change", "DblClick", "DropButtonClick", "Error", "KeyUp", "MouseMove", "BeforeDragOver" }, raised);
        }

        [Fact]
        public void WhatAHandlerWritesIsWhatTheControlReadsBack()
        {
            var frame = new AxFrame();
            // Each handler writes a value its holder did not hold before. Each assertion below can
            // pass only if that holder reached the handler and is the one the caller kept.
            frame.DblClick += (s, e) => e.cancel.Value = true;
            frame.KeyDownEvent += (s, e) => e.keyCode.Value = 0;
            frame.KeyPressEvent += (s, e) => e.keyAscii.Value = 'B';
            frame.Error += (s, e) => { e.description.Value = "handled"; e.cancelDisplay.Value = true; };
            frame.BeforeDropOrPaste += (s, e) => e.effect.Value = 1;
            // With requestDx = X = 4.5, the handler writes 2.25 into actualDx, which the last
            // assertion recomputes as X / 2.
            frame.ScrollEvent += (s, e) => e.actualDx.Value = e.requestDx / 2;
            // The starting values differ from what the handlers write ('A' becomes 0, 'a' becomes
            // 'B'), so an unchanged holder fails.
            keyCode.Value = 'A';
            keyAscii.Value = 'a';

            var sink = new AxFrameEventMulticaster(frame);
            // Raised is not used in this test, so the log stays empty and only the holder values
            // are asserted.
            sink.DblClick(cancel);
            sink.KeyDown(keyCode, Shift);
            sink.KeyPress(keyAscii);
            sink.Error(Number, description, SCode, Source, HelpFile, HelpContext, cancelDisplay);
            // child is passed as the frame's control argument, between cancel and the action.
            sink.BeforeDropOrPaste(cancel, child, fmAction.fmActionDragDrop, data, X, Y, effect, Shift);
            sink.Scroll(fmScrollAction.fmScrollActionLineDown, fmScrollAction.fmScrollActionPageUp, X, Y, actualDx, actualDy);

            Assert.True(cancel.Value);
            Assert.Equal(0, keyCode.Value);
            Assert.Equal('B', keyAscii.Value);
            Assert.Equal("handled", description.Value);
            Assert.True(cancelDisplay.Value);
            Assert.Equal(1, effect.Value);
            Assert.Equal(X / 2, actualDx.Value);
        }

        [Fact]
        public void ZoomHandsTheControlThePercentTheLastHandlerWrote()
        {
            var frame = new AxFrame();
            // The percent goes in by ref. The first handler sees 100 and writes 150, the second
            // writes 175, and the caller gets back 175, the last value written.
            frame.ZoomEvent += (s, e) => { Raised(frame, s, "Zoom"); Assert.Equal(100, e.percent); e.percent = 150; };
            frame.ZoomEvent += (s, e) => e.percent = 175;
            short percent = 100;
            new AxFrameEventMulticaster(frame).Zoom(ref percent);
            Assert.Equal(175, percent);

            var multiPage = new AxMultiPage();
            // Same trace for MultiPage, with the page index first: 100 in, 150 then 175 written,
            // 175 out.
            multiPage.Zoom += (s, e) => { Raised(multiPage, s, "Zoom"); Assert.Equal(Index, e.index); Assert.Equal(100, e.percent); e.percent = 150; };
            multiPage.Zoom += (s, e) => e.percent = 175;
            percent = 100;
            new AxMultiPageEventMulticaster(multiPage).Zoom(Index, ref percent);
            Assert.Equal(175, percent);

            // Only the first handler on each wrapper logs, so there is one Zoom entry per wrapper.
            Assert.Equal(new[] { "Zoom", "Zoom" }, raised);
        }

        [Fact]
        public void ZoomWithNoHandlerHandsBackThePercentUnchanged()
        {
            // With no handler, 100 comes back. The second call reuses the variable, so it would
            // also show any change the first call made.
            short percent = 100;
            new AxFrameEventMulticaster(new AxFrame()).Zoom(ref percent);
            Assert.Equal(100, percent);
            new AxMultiPageEventMulticaster(new AxMultiPage()).Zoom(Index, ref percent);
            Assert.Equal(100, percent);
        }

        [Fact]
        public void AnEventWithNoHandlerAttachedThrowsNothing()
        {
            // One multicaster for each wrapper tested above. None has a handler attached.
            var sinks = new object[]
            {
                new AxCheckBoxEventMulticaster(new AxCheckBox()),
                new AxComboBoxEventMulticaster(new AxComboBox()),
                new AxCommandButtonEventMulticaster(new AxCommandButton()),
                new AxFrameEventMulticaster(new AxFrame()),
                new AxLabelEventMulticaster(new AxLabel()),
                new AxListBoxEventMulticaster(new AxListBox()),
                new AxMultiPageEventMulticaster(new AxMultiPage()),
                new AxOptionButtonEventMulticaster(new AxOptionButton()),
                new AxTextBoxEventMulticaster(new AxTextBox()),
            };
            // DeclaredOnly skips inherited object methods such as ToString and GetHashCode. Only
            // the multicaster's own public methods are called.
            foreach (var sink in sinks)
            {
                // Every event the control can fire, with default arguments.
                foreach (var method in sink.GetType().GetMethods(BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly))
                {
                    // Activator cannot create a by-ref type, so ref parameters are unwrapped to
                    // their element type. Value types get their default (0, false, the zero enum
                    // value) and reference types get null, so holder arguments arrive as null.
                    var arguments = method.GetParameters()
                        .Select(p => p.ParameterType.IsByRef ? p.ParameterType.GetElementType() : p.ParameterType)
                        .Select(t => t.IsValueType ? Activator.CreateInstance(t) : null)
                        .ToArray();
                    // Any exception from the method comes back wrapped in a
                    // TargetInvocationException and fails the test. Values written to ref
                    // parameters land in the array and are ignored.
                    method.Invoke(sink, arguments);
                }
            }
        }
    }
}
