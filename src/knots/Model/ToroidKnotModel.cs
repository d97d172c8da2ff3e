/*
 * Plain data for a toroid knot: its P and Q values and its inner and outer radii.
 */
namespace Knots.Model
{
    class ToroidKnotModel
    {
        public double P { get; set; }
        public double Q { get; set; }
        public double InnerR { get; set; }
        public double OuterR { get; set; }
    }
}
