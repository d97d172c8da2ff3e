using HelixToolkit.Wpf;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Media3D;
using Knots.Controls;
using Xceed.Wpf;
using Xceed.Wpf.Toolkit;

namespace Knots
{
    ///<summary>
    /// Abstract knot class
    ///</summary>
    public abstract class Knot
    {
        /// <summary>
        /// The default domain runs from Min (0) to 2π and is sampled at 180 points.
        /// </summary>
        private double max = 2 * Math.PI;
        private int points = 180;
        private StackPanel panel;
        private KnotExpander expander;
        private HelixViewport3D viewPort;
        private List<KnotSlider> sliders;
        private TubeVisual3D tube;

        private string name;
        private double min;
        private double x;
        private double y;
        private double z;
        private double xRot;
        private double yRot;
        private double zRot;

        private KnotSlider pointsSlider;
        private KnotSlider xSlider;
        private KnotSlider ySlider;
        private KnotSlider zSlider;
        private KnotSlider diameterSlider;
        private KnotSlider xRotSlider;
        private KnotSlider yRotSlider;
        private KnotSlider zRotSlider;


        private TranslateTransform3D transform;

        private Color color;
        private double diameter;
        private ColorPicker picker;

        private string col;
        ///<summary>
        /// colur of knot
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// colour of knot
        ///</returns>
        public string Col
        {
            set { this.col = value; }
            get { return col; }
        }
        ///<summary>
        /// Diameter of the knot
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Diameter of the knot
        ///</returns>
        public double Diameter
        {
            set { this.diameter = value; }
            get { return diameter; }
        }
        ///<summary>
        /// Main panel
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Main panel
        ///</returns>
        public StackPanel Panel
        {
            set { this.panel = value; }
            get { return panel; }
        }
        ///<summary>
        /// viewport
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// viewport
        ///</returns>
        public HelixViewport3D ViewPort
        {
            set { this.viewPort = value; }
            get { return viewPort; }
        }
        ///<summary>
        /// points of curve
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// points of curve
        ///</returns>
        public Point3DCollection KnotPoints
        {
            set;
            get;
        }
        ///<summary>
        /// sliders
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// sliders
        ///</returns>
        public List<KnotSlider> Sliders
        {
            set { this.sliders = value; }
            get { return sliders; }
        }
        ///<summary>
        /// expander
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// expander
        ///</returns>
        public KnotExpander Expander
        {
            set { this.expander = value; }
            get { return expander; }
        }
        ///<summary>
        /// Tube
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Tube
        ///</returns>
        public TubeVisual3D Tube
        {
            set { this.tube = value; }
            get { return tube; }
        }
        ///<summary>
        /// Name
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Name
        ///</returns>
        public string Name
        {
            set { this.name = value; }
            get { return name; }
        }
        ///<summary>
        /// Minimum of domain
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Minimum of domain
        ///</returns>
        public double Min
        {
            set { this.min = value; }
            get { return min; }
        }
        ///<summary>
        /// Maximum of domain
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Maximum of domain
        ///</returns>
        public double Max
        {
            set { this.max = value; }
            get { return max; }
        }
        ///<summary>
        /// X coordinate
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// X coordinate
        ///</returns>
        public double X
        {
            set { this.x = value; }
            get { return x; }
        }
        ///<summary>
        /// Y coordinate
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Y coordinate
        ///</returns>
        public double Y
        {
            set { this.y = value; }
            get { return y; }
        }
        ///<summary>
        /// Z coordinate
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Z coordinate
        ///</returns>
        public double Z
        {
            set { this.z = value; }
            get { return z; }
        }
        ///<summary>
        /// X rotation
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// X rotation
        ///</returns>
        public double Xrot
        {
            set { this.xRot = value; }
            get { return xRot; }
        }
        ///<summary>
        /// Y rotation
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Y rotation
        ///</returns>
        public double Yrot
        {
            set { this.yRot = value; }
            get { return yRot; }
        }
        ///<summary>
        /// Z rotation
        ///</summary>
        ///<value>
        /// assigns values
        ///</value>
        ///<returns>
        /// Z rotation
        ///</returns>
        public double Zrot
        {
            set { this.zRot = value; }
            get { return zRot; }
        }
        ///<summary>
        /// number of points on a knot
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// number of points on a knot
        ///</returns>
        public int Points
        {
            set { this.points = value; }
            get { return points; }
        }
        ///<summary>
        /// The points slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The points slider
        ///</returns>
        public KnotSlider PointsSlider
        {
            set { this.pointsSlider = value; }
            get { return pointsSlider; }
        }
        ///<summary>
        /// The x slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The x slider
        ///</returns>
        public KnotSlider XSlider
        {
            set { this.xSlider = value; }
            get { return xSlider; }
        }
        ///<summary>
        /// The y slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The y slider
        ///</returns>
        public KnotSlider YSlider
        {
            set { this.ySlider = value; }
            get { return ySlider; }
        }
        ///<summary>
        /// The z slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The z slider
        ///</returns>
        public KnotSlider ZSlider
        {
            set { this.zSlider = value; }
            get { return zSlider; }
        }
        ///<summary>
        /// X rotation seting
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// X rotation slider
        ///</returns>
        public KnotSlider XRotSlider
        {
            set { this.xRotSlider = value; }
            get { return xRotSlider; }
        }
        ///<summary>
        /// Y rotation Slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Y rotation slider
        ///</returns>
        public KnotSlider YRotSlider
        {
            set { this.yRotSlider = value; }
            get { return yRotSlider; }
        }
        ///<summary>
        /// Z rotation slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Z rotation slider
        ///</returns>
        public KnotSlider ZRotSlider
        {
            set { this.zRotSlider = value; }
            get { return zRotSlider; }
        }
        ///<summary>
        /// Diameter slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Diameter slider
        ///</returns>
        public KnotSlider DiameterSlider
        {
            set { this.diameterSlider = value; }
            get { return diameterSlider; }
        }
        ///<summary>
        /// Transformations of a knot
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// transformation
        ///</returns>
        public TranslateTransform3D Transform
        {
            set { this.transform = value; }
            get { return transform; }
        }
        ///<summary>
        /// Color of a knot
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// Color
        ///</returns>
        public Color Color
        {
            set { this.color = value; }
            get { return color; }
        }
        ///<summary>
        /// Texture painter
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// texture painter
        ///</returns>
        public ColorPicker Picker
        {
            set { this.picker = value; }
            get { return picker; }
        }
        ///<summary>
        /// A knot constructor
        ///</summary>
        ///<param name="nam"> name</param>
        ///<param name="pan"> main panel</param>
        ///<param name="colx"> color</param>
        public Knot(string nam, StackPanel pan, string colx)
        {
            // The expander is created first, because the label, picker and sliders below are added
            // to its ContentPanel.
            Expander = new KnotExpander(nam, this);
            this.Name = nam;
            this.Panel = pan;
            this.Diameter = 1.0;
            this.Sliders = new List<KnotSlider>();

            this.Col = colx;
            Picker = new ColorPicker();
            Label knotColorLabel = new Label();
            knotColorLabel.Margin = new Thickness(32, 0, 0, 0);
            knotColorLabel.Content = "Color";
            Picker.Margin = new Thickness(5);
            Picker.SelectedColorChanged += Picker_SelectedColorChanged;
            // Each slider starts from the current field value: Points 180, X through Zrot 0, and
            // Diameter 1.0. Diameter must therefore be assigned before DiameterSlider is built.
            PointsSlider = new KnotSlider("Points", 180, 1800, Points);
            PointsSlider.Knot = this;
            XSlider = new KnotSlider("X Coordinate", -50, 50, X);
            XSlider.Knot = this;
            YSlider = new KnotSlider("Y Coordinate", -50, 50, Y);
            YSlider.Knot = this;
            ZSlider = new KnotSlider("Z Coordinate", -50, 50, Z);
            ZSlider.Knot = this;
            XRotSlider = new KnotSlider("X Rotation", -180, 180, Xrot);
            XRotSlider.Knot = this;
            YRotSlider = new KnotSlider("Y Rotation", -180, 180, Yrot);
            YRotSlider.Knot = this;
            ZRotSlider = new KnotSlider("Z Rotation", -180, 180, Zrot);
            ZRotSlider.Knot = this;
            DiameterSlider = new KnotSlider("Diameter", 0, 3, Diameter);
            DiameterSlider.Knot = this;

            // The Sliders list is not in panel order. Diameter comes first in the list but last in
            // the expander.
            Sliders.Add(DiameterSlider);
            Sliders.Add(PointsSlider);
            Sliders.Add(XSlider);
            Sliders.Add(YSlider);
            Sliders.Add(ZSlider);
            Sliders.Add(XRotSlider);
            Sliders.Add(YRotSlider);
            Sliders.Add(ZRotSlider);


            this.Expander.ContentPanel.Children.Add(knotColorLabel);
            this.Expander.ContentPanel.Children.Add(Picker);
            this.Expander.ContentPanel.Children.Add(PointsSlider);
            this.Expander.ContentPanel.Children.Add(XSlider);
            this.Expander.ContentPanel.Children.Add(YSlider);
            this.Expander.ContentPanel.Children.Add(ZSlider);
            this.Expander.ContentPanel.Children.Add(XRotSlider);
            this.Expander.ContentPanel.Children.Add(YRotSlider);
            this.Expander.ContentPanel.Children.Add(ZRotSlider);
            this.Expander.ContentPanel.Children.Add(DiameterSlider);
            // The tube must exist before CreatePoints, because the overrides assign Tube.Path.
            Tube = new TubeVisual3D();

            // This virtual call runs before the derived constructor body, so derived shape
            // parameters are still 0 here. EpitrochoidKnot therefore calls CreatePoints again once
            // its parameters are set. With all of them zero, every point is the origin.
            CreatePoints();

            Tube.Path = this.KnotPoints;
            Tube.Diameter = this.Diameter;
            Picker.SelectedColor = this.ParseColor(this.Col);
            Tube.Fill = new SolidColorBrush(this.ParseColor(this.Col));
            // A closed path joins the last sample back to the first. CreatePath stops short of
            // Max, so no duplicate point sits at the seam.
            Tube.IsPathClosed = true;
        }
        ///<summary>
        /// Picker color changed
        ///</summary>
        ///<param name="sender"> sender</param>
        ///<param name="e"> event</param>
        private void Picker_SelectedColorChanged(object sender, RoutedPropertyChangedEventArgs<Color> e)
        {
            this.Color = e.NewValue;
            // The colour is round-tripped through its "#AARRGGBB" string. ParseColor drops the
            // alpha, so the fill is always opaque.
            this.Tube.Fill = new SolidColorBrush(this.ParseColor(this.Color.ToString()));
        }
        ///<summary>
        /// parsing to color
        ///</summary>
        ///<param name="colour"> color</param>
        private Color ParseColor(string colour)
        {
            // The input is expected as "#AARRGGBB": index 0 is '#', indices 1-2 are alpha and
            // skipped, and red, green and blue follow. For example, "#FF1E90FF" gives r=30, g=144,
            // b=255. A shorter string throws ArgumentOutOfRangeException, and non-hex digits throw
            // FormatException.
            Byte r = Byte.Parse(colour.Substring(3, 2), System.Globalization.NumberStyles.HexNumber);
            Byte g = Byte.Parse(colour.Substring(5, 2), System.Globalization.NumberStyles.HexNumber);
            Byte b = Byte.Parse(colour.Substring(7, 2), System.Globalization.NumberStyles.HexNumber);

            return Color.FromRgb(r, g, b);
        }
        ///<summary>
        /// Create Points
        ///</summary>
        public abstract void CreatePoints();
        /// <summary>
        /// Creating the path points
        /// </summary>
        public Point3DCollection CreatePath(double min,
            double max,
            int n,
            Func<double, double> fx,
            Func<double, double> fy,
            Func<double, double> fz)
        {
            // The samples form a half-open range: t = min + (max - min) * i / n for i < n. With
            // n=180 over 2π, the step is about 0.0349 and the last t is 2π·179/180. With n=0 the
            // collection is empty.
            Point3DCollection p = new Point3DCollection(n);
            for (int i = 0; i < n; i++)
            {
                double t = min + (max - min) * i / n;
                p.Add(new Point3D(fx(t), fy(t), fz(t)));
            }
            return p;
        }
        /// <summary>
        /// painting the knot
        /// </summary>
        public void PaintTube()
        {
            // Removing before adding keeps exactly one copy of the tube in the viewport across
            // repeated calls. viewPort must already be set.
            if (viewPort.Children.Contains(Tube))
            {
                viewPort.Children.Remove(Tube);
            }
            viewPort.Children.Add(Tube);
        }
        /// <summary>
        /// Knot propreties
        /// </summary>
        public virtual void ConvertProperty(string name, double val)
        {
            switch (name)
            {
                case "Points":
                    // Only the count is stored here; the path is not rebuilt in this method.
                    this.Points = (int)val;

                    break;
                case "X Coordinate":
                    this.X = val;
                    // Place builds the translation from all three stored coordinates, so moving one
                    // axis keeps the other two, and it keeps the rotations as well.
                    Place();
                    break;
                case "Y Coordinate":
                    this.Y = val;
                    Place();
                    break;
                case "Z Coordinate":
                    this.Z = val;
                    Place();
                    break;
                case "X Rotation":
                    // Each rotation is stored, and Place turns the tube by all three about the
                    // point (X, Y, Z) after moving it there.
                    this.Xrot = val;
                    Place();
                    break;
                case "Y Rotation":
                    this.Yrot = val;
                    Place();
                    break;
                case "Z Rotation":
                    this.Zrot = val;
                    Place();
                    break;
                case "Diameter":
                    this.Diameter = val;
                    this.Tube.Diameter = val;

                    break;
            }

        }
        /// <summary>
        /// Sets the tube's transform: the translation, then the stored X, Y and Z rotations about
        /// the point (X, Y, Z), so that neither a move nor a turn undoes the other.
        /// </summary>
        private void Place()
        {
            Point3D centre = new Point3D(this.X, this.Y, this.Z);
            Transform3DGroup group = new Transform3DGroup();
            group.Children.Add(new TranslateTransform3D(X, Y, Z));
            group.Children.Add(new RotateTransform3D(new AxisAngleRotation3D(new Vector3D(1, 0, 0), this.Xrot), centre));
            group.Children.Add(new RotateTransform3D(new AxisAngleRotation3D(new Vector3D(0, 1, 0), this.Yrot), centre));
            group.Children.Add(new RotateTransform3D(new AxisAngleRotation3D(new Vector3D(0, 0, 1), this.Zrot), centre));
            tube.Transform = group;
        }
        /// <summary>
        /// Removing knot
        /// </summary>
        public void removeKnot()
        {
            // Both viewPort and Panel must be set before this runs.
            viewPort.Children.Remove(Tube);
            Panel.Children.Remove(Expander);
        }
    }
}
