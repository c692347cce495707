// Stand-in for System.Windows.Forms.DataVisualization.Charting. Mono's System.Windows.Forms.DataVisualization
// is a shell whose Chart throws NotImplementedException (ChartAreas.Add), so RenleTia references this instead.
// It holds only the members that frmDashBoardBilling and its designer use. The Chart keeps the points it is
// given and draws them as plain bars (Column) or lines (Line) with their labels, nothing more; the area,
// axis, grid, tick-mark and legend settings are kept but not drawn.
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum IntervalAutoMode { FixedCount, VariableCount }
    public enum DateTimeIntervalType { Auto }
    public enum Docking { Top, Right, Bottom, Left }
    public enum SeriesChartType { Column, Line }
    public enum MarkerStyle { None, Circle }
    public enum ChartValueType { Auto, Double, Date }

    public class Grid
    {
        public double Interval { get; set; }
        public double IntervalOffset { get; set; }
        public DateTimeIntervalType IntervalOffsetType { get; set; }
        public DateTimeIntervalType IntervalType { get; set; }
        public Color LineColor { get; set; }
    }

    public class TickMark : Grid { }

    public class Axis
    {
        public IntervalAutoMode IntervalAutoMode { get; set; }
        public bool IsMarginVisible { get; set; }
        public Grid MajorGrid { get; } = new Grid();
        public Grid MinorGrid { get; } = new Grid();
        public TickMark MajorTickMark { get; } = new TickMark();
        public TickMark MinorTickMark { get; } = new TickMark();
    }

    public class ChartArea
    {
        public string Name { get; set; }
        public int ShadowOffset { get; set; }
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
    }

    public class Legend
    {
        public string Name { get; set; }
        public Color BackColor { get; set; }
        public string DockedToChartArea { get; set; }
        public Docking Docking { get; set; }
        public Font Font { get; set; }
        public bool IsTextAutoFit { get; set; }
        public int ShadowOffset { get; set; }
    }

    public class DataPoint
    {
        public string AxisLabel { get; set; }
        public double[] YValues { get; set; }
    }

    public class DataPointCollection : Collection<DataPoint>
    {
        public int AddXY(object xValue, object yValue)
        {
            Add(new DataPoint { AxisLabel = Convert.ToString(xValue), YValues = new[] { Convert.ToDouble(yValue) } });
            return Count - 1;
        }
    }

    public class Series
    {
        public string Name { get; set; }
        public string ChartArea { get; set; }
        public string Legend { get; set; }
        public SeriesChartType ChartType { get; set; }
        public Color Color { get; set; }
        public int BorderWidth { get; set; } = 1;
        public string CustomProperties { get; set; }
        public Font Font { get; set; }
        public bool IsValueShownAsLabel { get; set; }
        public bool IsXValueIndexed { get; set; }
        public Color MarkerColor { get; set; }
        public Color MarkerImageTransparentColor { get; set; }
        public int MarkerSize { get; set; }
        public MarkerStyle MarkerStyle { get; set; }
        public string ToolTip { get; set; }
        public ChartValueType XValueType { get; set; }
        public ChartValueType YValueType { get; set; }
        public DataPointCollection Points { get; } = new DataPointCollection();
    }

    public class SeriesCollection : Collection<Series>
    {
        /// <summary>
        /// An unknown name makes First throw InvalidOperationException in this stub, where the
        /// library's collection throws ArgumentException.
        /// </summary>
        public Series this[string name] => this.First(s => s.Name == name);
    }

    public class Chart : Control, ISupportInitialize
    {
        public Collection<ChartArea> ChartAreas { get; } = new Collection<ChartArea>();
        public Collection<Legend> Legends { get; } = new Collection<Legend>();
        public SeriesCollection Series { get; } = new SeriesCollection();

        public Chart()
        {
            DoubleBuffered = true;
            ResizeRedraw = true;
        }

        public void BeginInit() { }
        public void EndInit() { }

        // Points sit in equal slots by their order (every series here is X-indexed); heights scale to the
        // largest value. Each point's label goes under its slot, its value above it when IsValueShownAsLabel.
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int count = Series.Count == 0 ? 0 : Series.Max(s => s.Points.Count);
            // With no points this stub draws nothing past the background, where the library still
            // draws its chart areas.
            if (count == 0) return;
            // Heights run from zero to the largest value, but never to less than 1, so points of
            // 0.2 and 0.5 fill a fifth and half of the plot. The library chooses its own axis
            // range instead.
            double max = Math.Max(1, Series.SelectMany(s => s.Points).Max(p => p.YValues[0]));
            Graphics g = e.Graphics;
            var plot = new Rectangle(10, Font.Height + 4, Width - 20, Height - 2 * Font.Height - 12);
            float slot = (float)plot.Width / count;
            g.DrawLine(Pens.Gray, plot.Left, plot.Bottom, plot.Right, plot.Bottom);
            var centre = new StringFormat { Alignment = StringAlignment.Center };
            foreach (Series s in Series)
            {
                Color colour = s.Color.IsEmpty ? ForeColor : s.Color;
                Font font = s.Font ?? Font;
                var at = s.Points.Select((p, i) => new PointF(plot.Left + slot * (i + 0.5f),
                    plot.Bottom - (float)(p.YValues[0] / max * plot.Height))).ToArray();
                using (var pen = new Pen(colour, s.BorderWidth))
                using (var brush = new SolidBrush(colour))
                {
                    if (s.ChartType == SeriesChartType.Line && at.Length > 1) g.DrawLines(pen, at);
                    for (int i = 0; i < at.Length; i++)
                    {
                        if (s.ChartType == SeriesChartType.Column)
                            g.FillRectangle(brush, at[i].X - slot / 3, at[i].Y, slot * 2 / 3, plot.Bottom - at[i].Y);
                        else if (s.MarkerStyle == MarkerStyle.Circle)
                            using (var marker = new SolidBrush(s.MarkerColor.IsEmpty ? colour : s.MarkerColor))
                                g.FillEllipse(marker, at[i].X - s.MarkerSize / 2f, at[i].Y - s.MarkerSize / 2f, s.MarkerSize, s.MarkerSize);
                        // Every series writes its own labels in the chart's Font and black, so two
                        // series with the same labels print them on top of each other.
                        g.DrawString(s.Points[i].AxisLabel, Font, Brushes.Black, at[i].X, plot.Bottom + 4, centre);
                        if (s.IsValueShownAsLabel)
                            g.DrawString(s.Points[i].YValues[0].ToString(), font, brush, at[i].X, at[i].Y - font.Height - 2, centre);
                    }
                }
            }
        }
    }
}
