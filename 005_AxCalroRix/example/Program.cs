using System;
using System.Windows.Forms;
using AxCalroRix;

namespace ViewerExample
{
    /// <summary>
    /// A form hosting the 3D and 2D viewers. Without the native controls, it plays the viewers' part:
    /// it fires a few events through their multicasters and prints what its handlers receive, then
    /// shows the exception of a call made before a control is attached.
    /// </summary>
    public class ViewerForm : Form
    {
        private readonly AxTeltaRen3D view3D = new AxTeltaRen3D { Dock = DockStyle.Left, Width = 200 };
        private readonly AxTeltaRen2D view2D = new AxTeltaRen2D { Dock = DockStyle.Right, Width = 200 };
        private readonly TextBox log = new TextBox { Dock = DockStyle.Fill, Multiline = true, ReadOnly = true };

        public ViewerForm()
        {
            Text = "CalroRix viewers";
            Width = 800;
            Height = 300;
            Controls.Add(log);
            // Mono's AxHost can neither create nor hide its window (NotSupportedException,
            // NotImplementedException): there the viewers are made and wired but not placed.
            if (Type.GetType("Mono.Runtime") == null)
            {
                Controls.Add(view3D);
                Controls.Add(view2D);
            }
            view3D.MouseDownEvent += (s, e) => Print($"3D MouseDown button={e.button} x={e.x} y={e.y}");
            view3D.MouseSelection += (s, e) => Print($"3D MouseSelection key={e.key} x={e.x} y={e.y} selection={e.selection}");
            view2D.MouseMoveEvent += (s, e) => Print($"2D MouseMove x={e.x} y={e.y}");
            view2D.KeyDownEvent += (s, e) => Print($"2D KeyDown key={e.keyValue} ctrl={e.controlDown} alt={e.altDown} shift={e.shiftDown}");
            view2D.MouseLeaveEvent += (s, e) => Print("2D MouseLeave");
            Load += (s, e) => PlayTheViewers();
        }

        private void Print(string line)
        {
            Console.WriteLine(line);
            log.AppendText(line + Environment.NewLine);
        }

        private void PlayTheViewers()
        {
            var viewer3D = new AxTeltaRen3DEventMulticaster(view3D);
            viewer3D.MouseDown(1, 120, 80);
            viewer3D.MouseSelection(0, 120, 80, "face 3");
            var viewer2D = new AxTeltaRen2DEventMulticaster(view2D);
            viewer2D.MouseMove(12.5, 40.25);
            viewer2D.KeyDown(65, 1, 0, 0);
            viewer2D.MouseLeave();
            try
            {
                view3D.ZoomTotal(0.1);
            }
            catch (AxHost.InvalidActiveXStateException ex)
            {
                Print($"ZoomTotal before the control is attached: {ex.GetType().Name} {ex}");
            }
        }

        [STAThread]
        public static void Main()
        {
            Application.Run(new ViewerForm());
        }
    }
}
