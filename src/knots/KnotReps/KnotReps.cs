/*
 * Defines three curve-shaped knots that share one life cycle from the Knot base class: each keeps
 * its own numeric parameters, builds one KnotSlider per parameter with a range of 0 to 20, lists
 * the sliders in Sliders and in the Expander's content panel, and adds that Expander to the panel
 * it was given. CreatePoints samples three coordinate functions of u through CreatePath over Min
 * to Max and hands the resulting points to Tube.Path. ConvertProperty lets the base class see each
 * property name first, then copies the value into the matching parameter. The curve changes only
 * when CreatePoints runs again, as OpenScene does after its ConvertProperty calls.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using HelixToolkit.Wpf;

namespace Knots.KnotReps
{
    /// <summary>
    /// Curve wound on a torus whose centre circle has radius OuterR and whose tube has radius
    /// InnerR; P sets how fast u turns around the central axis and Q how fast it turns around the
    /// tube.
    /// </summary>
    class ToroidKnot : Knot
    {
        private double p;
        public double P { get { return p; } set { p = value; } }
        private double q;
        public double Q { get { return q; } set { q = value; } }
        private double innerR;
        public double InnerR { get { return innerR; } set { innerR = value; } }
        private double outerR;
        public double OuterR { get { return outerR; } set { outerR = value; } }

        private Controls.KnotSlider ps;
        public Controls.KnotSlider PSlider { get { return ps; } set { ps = value; } }
        private Controls.KnotSlider qs;
        public Controls.KnotSlider QSlider { get { return qs; } set { qs = value; } }
        private Controls.KnotSlider ins;
        public Controls.KnotSlider InnerRSlider { get { return ins; } set { ins = value; } }
        private Controls.KnotSlider os;
        public Controls.KnotSlider OuterRSlider { get { return os; } set { os = value; } }

        /// <summary>
        /// Parameters are stored before the sliders are built, since each slider starts at its
        /// parameter's value. The order of the Add calls is the order the sliders take in Sliders
        /// and on screen.
        /// </summary>
        public ToroidKnot(string name, StackPanel pan, double pp, double qp, double rp, double Rp, string colx)
            : base(name, pan, colx)
        {
            P = pp;
            Q = qp;
            InnerR = rp;
            OuterR = Rp;
            // Each slider label is also the string that ConvertProperty switches on, so renaming
            // one without the other leaves that slider without effect on the parameter.
            PSlider = new Controls.KnotSlider("Parameter P", 0.0, 20.0, P);
            PSlider.Knot = this;
            QSlider = new Controls.KnotSlider("Parameter Q", 0.0, 20.0, Q);
            QSlider.Knot = this;
            InnerRSlider = new Controls.KnotSlider("Inner radius", 0.0, 20.0, InnerR);
            InnerRSlider.Knot = this;
            OuterRSlider = new Controls.KnotSlider("Outer radius", 0.0, 20.0, OuterR);
            OuterRSlider.Knot = this;
            Sliders.Add(PSlider);
            Sliders.Add(QSlider);
            Sliders.Add(InnerRSlider);
            Sliders.Add(OuterRSlider);
            Expander.ContentPanel.Children.Add(PSlider);
            Expander.ContentPanel.Children.Add(QSlider);
            Expander.ContentPanel.Children.Add(InnerRSlider);
            Expander.ContentPanel.Children.Add(OuterRSlider);
            pan.Children.Add(Expander);
            CreatePoints();
            Tube.Path = KnotPoints;
        }
        public override void CreatePoints()
        {
            // With s = OuterR + InnerR·cos(Qu), a point is (s·cos(Pu), s·sin(Pu), InnerR·sin(Qu)),
            // so it stays at distance InnerR from the centre circle. For example, at u = 0 the
            // point is (OuterR + InnerR, 0, 0).
            KnotPoints = CreatePath(Min, Max, Points,
                                    u => OuterR * Math.Cos(u * P) + InnerR * Math.Cos(u * P) * Math.Cos(u * Q),
                                    u => OuterR * Math.Sin(u * P) + InnerR * Math.Sin(u * P) * Math.Cos(u * Q),
                                    u => InnerR * Math.Sin(u * Q));
            Tube.Path = KnotPoints;
        }
        public override void ConvertProperty(string name, double val)
        {
            base.ConvertProperty(name, val);
            // Names that match no case change nothing here and are left to the base call.
            switch (name)
            {
                case "Parameter P":
                    P = val;
                    break;
                case "Parameter Q":
                    Q = val;
                    break;
                case "Inner radius":
                    InnerR = val;
                    break;
                case "Outer radius":
                    OuterR = val;
                    break;
            }
        }
    }

    /// <summary>
    /// Curve that circles the z axis at radius R with rate P while its height swings between -R and
    /// R at rate Q, so every point lies on a cylinder of radius R.
    /// </summary>
    class TorusKnot : Knot
    {
        private double p;
        public double P { get { return p; } set { p = value; } }
        private double q;
        public double Q { get { return q; } set { q = value; } }
        private double r;
        public double R { get { return r; } set { r = value; } }

        private Controls.KnotSlider ps;
        public Controls.KnotSlider PSlider { get { return ps; } set { ps = value; } }
        private Controls.KnotSlider qs;
        public Controls.KnotSlider QSlider { get { return qs; } set { qs = value; } }
        private Controls.KnotSlider rs;
        public Controls.KnotSlider RSlider { get { return rs; } set { rs = value; } }

        /// <summary>
        /// Three sliders, P, Q and R, follow the same order of steps as the toroid constructor.
        /// </summary>
        public TorusKnot(string name, StackPanel pan, double pp, double qq, double rr, string colx)
            : base(name, pan, colx)
        {
            P = pp;
            Q = qq;
            R = rr;
            PSlider = new Controls.KnotSlider("Parameter P", 0.0, 20.0, P);
            PSlider.Knot = this;
            QSlider = new Controls.KnotSlider("Parameter Q", 0.0, 20.0, Q);
            QSlider.Knot = this;
            RSlider = new Controls.KnotSlider("Parameter R", 0.0, 20.0, R);
            RSlider.Knot = this;
            Sliders.Add(PSlider);
            Sliders.Add(QSlider);
            Sliders.Add(RSlider);
            Expander.ContentPanel.Children.Add(PSlider);
            Expander.ContentPanel.Children.Add(QSlider);
            Expander.ContentPanel.Children.Add(RSlider);
            pan.Children.Add(Expander);
            CreatePoints();
            Tube.Path = KnotPoints;
        }
        public override void CreatePoints()
        {
            // For the window's starting knot, P = 2, Q = 3 and R = 5: at u = 0 the point is (5, 0,
            // 0), and the z term goes through three periods while x and y go through two.
            KnotPoints = CreatePath(Min, Max, Points,
                                    u => R * Math.Cos(P * u),
                                    u => R * Math.Sin(P * u),
                                    u => -R * Math.Sin(Q * u));
            Tube.Path = KnotPoints;
        }
        /// <summary>
        /// Same pattern as the toroid knot: the base sees the name first, then a matching label
        /// sets one parameter.
        /// </summary>
        public override void ConvertProperty(string name, double val)
        {
            base.ConvertProperty(name, val);
            switch (name)
            {
                case "Parameter P":
                    P = val;
                    break;
                case "Parameter Q":
                    Q = val;
                    break;
                case "Parameter R":
                    R = val;
                    break;
            }
        }
    }

    /// <summary>
    /// Trochoid-style curve in x and y, using A - B as the radius of the main circle and C as the
    /// distance of the traced point, with a separate height wave of amplitude D and rate E. With A
    /// = 5, B = 3 and C = 1, the second term turns at 2/3 the rate of u.
    /// </summary>
    class TrochoidKnot : Knot
    {
        private double a;
        public double A { get { return a; } set { a = value; } }
        private double b;
        public double B { get { return b; } set { b = value; } }
        private double c;
        public double C { get { return c; } set { c = value; } }
        private double d;
        public double D { get { return d; } set { d = value; } }
        private double e;
        public double E { get { return e; } set { e = value; } }

        private Controls.KnotSlider asl;
        public Controls.KnotSlider ASlider { get { return asl; } set { asl = value; } }
        private Controls.KnotSlider bsl;
        public Controls.KnotSlider BSlider { get { return bsl; } set { bsl = value; } }
        private Controls.KnotSlider csl;
        public Controls.KnotSlider CSlider { get { return csl; } set { csl = value; } }
        private Controls.KnotSlider dsl;
        public Controls.KnotSlider DSlider { get { return dsl; } set { dsl = value; } }
        private Controls.KnotSlider esl;
        public Controls.KnotSlider ESlider { get { return esl; } set { esl = value; } }

        /// <summary>
        /// Builds five sliders in A to E order, the same order of steps as the other two
        /// constructors.
        /// </summary>
        public TrochoidKnot(string name, StackPanel pan, double aa, double bb, double cc, double dd, double ee, string colx)
            : base(name, pan, colx)
        {
            A = aa;
            B = bb;
            C = cc;
            D = dd;
            E = ee;
            ASlider = new Controls.KnotSlider("Parameter A", 0.0, 20.0, A);
            ASlider.Knot = this;
            BSlider = new Controls.KnotSlider("Parameter B", 0.0, 20.0, B);
            BSlider.Knot = this;
            CSlider = new Controls.KnotSlider("Parameter C", 0.0, 20.0, C);
            CSlider.Knot = this;
            DSlider = new Controls.KnotSlider("Parameter D", 0.0, 20.0, D);
            DSlider.Knot = this;
            ESlider = new Controls.KnotSlider("Parameter E", 0.0, 20.0, E);
            ESlider.Knot = this;
            Sliders.Add(ASlider);
            Sliders.Add(BSlider);
            Sliders.Add(CSlider);
            Sliders.Add(DSlider);
            Sliders.Add(ESlider);
            Expander.ContentPanel.Children.Add(ASlider);
            Expander.ContentPanel.Children.Add(BSlider);
            Expander.ContentPanel.Children.Add(CSlider);
            Expander.ContentPanel.Children.Add(DSlider);
            Expander.ContentPanel.Children.Add(ESlider);
            pan.Children.Add(Expander);
            CreatePoints();
            Tube.Path = KnotPoints;
        }
        public override void CreatePoints()
        {
            // Ten times the usual point count, since the trochoid term turns at a rate unrelated
            // to u and needs the extra samples to stay smooth. The rolling radius B must not be
            // zero, because it divides (A - B) in the second term; the sliders allow 0.
            KnotPoints = CreatePath(Min, Max, Points * 10,
                                    u => (A - B) * Math.Cos(u) + C * Math.Cos((A - B) * u / B),
                                    u => (A - B) * Math.Sin(u) - C * Math.Sin((A - B) * u / B),
                                    u => D * Math.Sin(E * u));
            Tube.Path = KnotPoints;
        }
        public override void ConvertProperty(string name, double val)
        {
            base.ConvertProperty(name, val);
            switch (name)
            {
                case "Parameter A":
                    A = val;
                    break;
                case "Parameter B":
                    B = val;
                    break;
                case "Parameter C":
                    C = val;
                    break;
                case "Parameter D":
                    D = val;
                    break;
                case "Parameter E":
                    E = val;
                    break;
            }
        }
    }
}
