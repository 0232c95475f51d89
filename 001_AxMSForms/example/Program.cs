using System;
using AxMSForms;
using MSForms;

namespace AxMSFormsExample
{
    /// <summary>
    /// Attaches handlers to an AxCheckBox and an AxFrame and prints what they receive. There is no
    /// COM here, so this program plays the ActiveX control's part: it fires the events through each
    /// wrapper's own multicaster, as the control would, and prints what the control reads back.
    /// </summary>
    internal static class Program
    {
        private static void Main()
        {
            var checkBox = new AxCheckBox();
            checkBox.ClickEvent += (sender, e) => Console.WriteLine("CheckBox Click");
            checkBox.KeyPressEvent += (sender, e) => Console.WriteLine("CheckBox KeyPress: " + (char)e.keyAscii.Value);
            checkBox.DblClick += (sender, e) =>
            {
                Console.WriteLine("CheckBox DblClick: cancelling it");
                e.cancel.Value = true;
            };

            var checkBoxControl = new AxCheckBoxEventMulticaster(checkBox);
            checkBoxControl.Click();
            checkBoxControl.KeyPress(new ReturnInteger { Value = 'x' });
            var cancel = new ReturnBoolean();
            checkBoxControl.DblClick(cancel);
            Console.WriteLine("The check box reads back cancel = " + cancel.Value);

            var frame = new AxFrame();
            frame.AddControl += (sender, e) => Console.WriteLine("Frame AddControl");
            frame.MouseDownEvent += (sender, e) => Console.WriteLine("Frame MouseDown: button " + e.button + " at (" + e.x + ", " + e.y + ")");
            frame.ZoomEvent += (sender, e) =>
            {
                Console.WriteLine("Frame Zoom: " + e.percent + "%, changing it to 150%");
                e.percent = 150;
            };

            var frameControl = new AxFrameEventMulticaster(frame);
            frameControl.AddControl(new MSForms.Control());
            frameControl.MouseDown(1, 0, 12.5f, 30f);
            short percent = 100;
            frameControl.Zoom(ref percent);
            Console.WriteLine("The frame reads back percent = " + percent);
        }
    }
}
