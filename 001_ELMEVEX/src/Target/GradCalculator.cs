/*
 * Turns integer scores into letter grades and summarizes score lists; every list overload reuses
 * the single-score ladder, and the deviation builds on the mean.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace Target
{
    public class GradCalculator
    {
        // Question 1

        public string CalcGrad(int points)
        {
            // Checked from the top down, so the first match wins: 92 fails 93 but passes 90,
            // giving "A-".
            if (points >= 93)
            {
                return "A";
            }
            else
            if (points >= 90)
            {
                return "A-";
            }
            else
            if (points >= 85)
            {
                return "B";
            }
            else
            if (points >= 80)
            {
                return "B-";
            }
            else
            if (points >= 75)
            {
                return "C";
            }
            else
            if (points >= 70)
            {
                return "C-";
            }
            else
            if (points >= 60)
            {
                return "D";
            }
            else
            return "F";
        }
        // Question 2
        public IList<string> CalcGrad(IList<int> points)
        {
            return points.Select(CalcGrad).ToList();
        }
        // Question 3
        public IEnumerable<string> CalcGrad(IList<int> points, string grade)
        {
            // Ordinal equality, so "a" never matches "A".
            return CalcGrad(points).Where(g=>g==grade);
        }
        // Question 4 
        public string CalcGrad(IList<int> points, int studentPoints, out int rank)
        {
            var grad = CalcGrad(studentPoints);
            // First matching score's one-based position in list order; an absent score gives -1 +
            // 1 = 0.
            rank = points.IndexOf(studentPoints) + 1;
            return grad;
        }
        // Question 5
        public double CalcMean(IList<int> points)
        {
            // Casting first avoids integer division; an empty list yields NaN.
            return (double)points.Sum() / points.Count;
        }
        // Question 6
        public double CalcStd(IList<int> points)
        {
            var mean = CalcMean(points);
            var S = points.Sum(point=>(point-mean)*(point-mean));
            // Population form: {90, 80} has mean 85, S = 50, sqrt(50 / 2) = 5.
            return Math.Sqrt(S / points.Count);
        }
    }
}
