// Stands in for the Chart control of System.Windows.Forms.DataVisualization, whose Mono build
// throws NotImplementedException (BeginInit, ChartAreas.Add, Series.Add) and which no served
// package provides. It holds only what the sales chart screen (grafico.vb, grafico.Designer.vb)
// uses: it keeps the points it is given and draws each series plainly as a line over the control.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum ChartDashStyle { NotSet, Dash, DashDot, DashDotDot, Dot, Solid }

    public class Legend
    {
        public string Name { get; set; }
    }

    public class ChartArea3DStyle
    {
        public bool Enable3D { get; set; }
    }

    public class ChartArea
    {
        /// <summary>
        /// The name is ignored, unlike the library, where this constructor sets the area's Name.
        /// </summary>
        public ChartArea(string name) { }
        public ChartArea3DStyle Area3DStyle { get; } = new ChartArea3DStyle();
    }

    /// <summary>The Y values of each point, in the order they were added.</summary>
    public class DataPointCollection : List<double[]> { }

    public class Series
    {
        public Series(string name) { Name = name; }
        public string Name { get; set; }
        public DataPointCollection Points { get; } = new DataPointCollection();
    }

    public class Chart : Control, ISupportInitialize
    {
        static readonly Color[] colores = { Color.SteelBlue, Color.OrangeRed, Color.SeaGreen, Color.DarkViolet };

        public Chart()
        {
            BackColor = Color.White;
            DoubleBuffered = true;
        }

        public Color BorderlineColor { get; set; } = Color.Black;
        public ChartDashStyle BorderlineDashStyle { get; set; } = ChartDashStyle.NotSet;
        public List<Legend> Legends { get; } = new List<Legend>();
        public List<ChartArea> ChartAreas { get; } = new List<ChartArea>();
        public List<Series> Series { get; } = new List<Series>();

        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            // Every style but Solid draws as a dash here, unlike the library, which honours each
            // style.
            if (BorderlineDashStyle != ChartDashStyle.NotSet)
                using (var borde = new Pen(BorderlineColor) { DashStyle = BorderlineDashStyle == ChartDashStyle.Solid ? DashStyle.Solid : DashStyle.Dash })
                    g.DrawRectangle(borde, 0, 0, Width - 1, Height - 1);
            // Only each point's first Y value is plotted, as a line against its index; the library
            // draws each series by its chart type.
            var valores = Series.SelectMany(s => s.Points).Where(p => p.Length > 0).Select(p => p[0]).ToList();
            if (valores.Count == 0) return;
            double min = Math.Min(0, valores.Min()), max = Math.Max(valores.Max(), min + 1);
            var zona = new RectangleF(10, 10, Width - 20, Height - 20);
            for (int i = 0; i < Series.Count; i++)
            {
                var puntos = Series[i].Points.Where(p => p.Length > 0).ToList();
                var linea = puntos.Select((p, k) => new PointF(
                    zona.Left + (puntos.Count == 1 ? 0 : zona.Width * k / (puntos.Count - 1)),
                    zona.Bottom - (float)((p[0] - min) / (max - min) * zona.Height))).ToArray();
                using (var lapiz = new Pen(colores[i % colores.Length], 2))
                {
                    if (linea.Length > 1) g.DrawLines(lapiz, linea);
                    g.DrawString(Series[i].Name, Font, lapiz.Brush, zona.Left + 2, zona.Top + 2 + i * Font.Height);
                }
            }
        }
    }
}
