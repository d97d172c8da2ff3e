using Knots;
using System;
using System.Linq;
using System.Windows.Controls;
using Knots.Controls;

namespace Knots.KnotReps
{
    ///<summary>
    /// Created epitrochoid knot
    ///</summary>
    public class EpitrochoidKnot : Knot
    {
        private double m;
        private double n;
        private double p;
        private double q;
        private double h;
        private double t;

        private  KnotSlider ms;
        private KnotSlider ns;
        private  KnotSlider ps;
        private KnotSlider qs;
        private KnotSlider hs;
        private KnotSlider ts;
        ///<summary>
        /// The m parameter
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The m parameter
        ///</returns>
        public double M
        {
            set { this.m = value; }
            get { return m; }
        }
        ///<summary>
        /// The n parameter
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The n parameter
        ///</returns>
        public double N
        {
            set { this.n = value; }
            get { return n; }
        }
        ///<summary>
        /// The p parameter
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The p parameter
        ///</returns>
        public double P
        {
            set { this.p = value; }
            get { return p; }
        }
        ///<summary>
        /// The q parameter
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The q parameter
        ///</returns>
        public double Q
        {
            set { this.q = value; }
            get { return q; }
        }
        ///<summary>
        /// The h parameter
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The h parameter
        ///</returns>
        public double H
        {
            set { this.h = value; }
            get { return h; }
        }
        ///<summary>
        /// The t parameter
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The t parameter
        ///</returns>
        public double T
        {
            set { this.t = value; }
            get { return t; }
        }
        ///<summary>
        /// The M Slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The M Slider
        ///</returns>
        public KnotSlider MSlider
        {
            set { this.ms = value; }
            get { return ms; }
        }
        ///<summary>
        /// The N Slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The N Slider
        ///</returns>
        public KnotSlider NSlider
        {
            set { this.ns = value; }
            get { return ns; }
        }
        ///<summary>
        /// The P Slider
        ///</summary>
        ///<value>
        /// assigns values
        ///</value>
        ///<returns>
        /// The p Slider
        ///</returns>
        public KnotSlider PSlider
        {
            set { this.ps = value; }
            get { return ps; }
        }
        ///<summary>
        /// The Q Slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The Q Slider
        ///</returns>
        public KnotSlider QSlider
        {
            set { this.qs = value; }
            get { return qs; }
        }
        ///<summary>
        /// The H Slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The H Slider
        ///</returns>
        public KnotSlider HSlider
        {
            set { this.hs = value; }
            get { return hs; }
        }
        ///<summary>
        /// The T Slider
        ///</summary>
        ///<value>
        /// assigns value
        ///</value>
        ///<returns>
        /// The T Slider
        ///</returns>
        public KnotSlider TSlider
        {
            set { this.ts = value; }
            get { return ts; }
        }
        ///<summary>
        /// epitrochoid constructor
        ///</summary>
        ///<param name="name"> name</param>
        ///<param name="pan"> main panel</param>
        ///<param name="mm"> m parameter</param>
        ///<param name="nn"> n parameter</param>
        ///<param name="pp"> p parameter</param>
        ///<param name="qq"> q parameter</param>
        ///<param name="hh"> h parameter</param>
        ///<param name="tt"> t parameter</param>
        ///<param name="colx"> color</param>
        public EpitrochoidKnot(string name, StackPanel pan, double mm,
            double nn,
            double pp,
            double qq,
            double hh,
            double tt, string colx) : base(name, pan, colx)
        {
            // The parameters are assigned before the CreatePoints call below. The base constructor
            // already built the path while they were all zero.
            this.T = tt;
            this.M = mm;
            this.N = nn;
            this.P = pp;
            this.Q = qq;       
            this.H = hh;

            // All six shape sliders span 0 to 20 and start at the values passed in.
            this.MSlider = new KnotSlider("Parameter M", 0, 20, this.M);
            this.MSlider.Knot = this;
            this.NSlider = new KnotSlider("Parameter N", 0, 20, this.N);
            this.NSlider.Knot = this;
            this.PSlider = new KnotSlider("Parameter P", 0, 20, this.P);
            this.PSlider.Knot = this;
            this.QSlider = new KnotSlider("Parameter Q", 0, 20, this.Q);
            this.QSlider.Knot = this;
            this.HSlider = new KnotSlider("Parameter H", 0, 20, this.H);
            this.HSlider.Knot = this;
            this.TSlider = new KnotSlider("Parameter T", 0, 20, this.T);
            this.TSlider.Knot = this;

            this.Sliders.Add(MSlider);
            this.Sliders.Add(NSlider);
            this.Sliders.Add(PSlider);
            this.Sliders.Add(QSlider);
            // T is added before H, both in this list and in the expander below.
            this.Sliders.Add(TSlider);
            this.Sliders.Add(HSlider);

            Expander.ContentPanel.Children.Add(MSlider);
            Expander.ContentPanel.Children.Add(NSlider);
            Expander.ContentPanel.Children.Add(PSlider);
            Expander.ContentPanel.Children.Add(QSlider);
            Expander.ContentPanel.Children.Add(TSlider);
            Expander.ContentPanel.Children.Add(HSlider);
            // The expander joins the main panel only here, after all of its sliders are in place.
            pan.Children.Add(this.Expander);

            CreatePoints();

            Tube.Path = this.KnotPoints;
        }
        /// <summary>
        /// Create points
        /// </summary>
        public override void CreatePoints()
        {
            // x = M·cos(P·u) + N·cos(Q·u), y = M·sin(P·u) + N·sin(Q·u), z = H·sin(T·u). For
            // example, with M=2 and N=1, u=0 gives (3, 0, 0). The curve meets itself at u=2π only
            // when P, Q and T are whole numbers.
            KnotPoints = CreatePath(this.Min, this.Max, this.Points,
                u => M * Math.Cos(P * u) + N * Math.Cos(Q * u),
                u => M * Math.Sin(P * u) + N * Math.Sin(Q * u),
                u => H * Math.Sin(T * u));
            // Tube.Path is reassigned so the tube draws the newly built collection.
            Tube.Path = this.KnotPoints;

        }
        /// <summary>
        /// Convert Propreties
        /// </summary>
        public override void ConvertProperty(string name, double val)
        {
            // The base class handles the shared slider names first. The parameter names match no
            // base case and are stored here only, without rebuilding the path.
            base.ConvertProperty(name, val);
            switch (name)
            {
                case "Parameter M":
                    this.M = val;
                    break;
                case "Parameter N":
                    this.N = val;
                    break;
                case "Parameter P":
                    this.P = val;
                    break;
                case "Parameter Q":
                    this.Q = val;
                    break;
                case "Parameter H":
                    this.H = val;
                    break;
                case "Parameter T":
                    this.T = val;
                    break;
            }
        }
    }
}
