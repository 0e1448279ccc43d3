/*
 * MSTest unit tests for GradCalculator. Each test builds its own calculator and checks one method:
 * single-point grading, grading an array of points, the mean, and the standard deviation. The
 * grading tests use 70 to 95 in steps of 5, which should give C- through A.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualStudio.TestTools.UnitTesting;

namespace Target.Test
{
    [TestClass]
    public class GradeCalculatorTests
    {
        [TestMethod]
        public void CalcGradeFromPoint()
        {
            //Arange, bygg klassen
            GradCalculator uExample = new GradCalculator();
            //act, kalla funktionen som ska testas
            //assert
            Assert.AreEqual("C-", uExample.CalcGrad(70));
            Assert.AreEqual("C", uExample.CalcGrad(75));
            Assert.AreEqual("B-", uExample.CalcGrad(80));
            Assert.AreEqual("B", uExample.CalcGrad(85));
            Assert.AreEqual("A-", uExample.CalcGrad(90));
            Assert.AreEqual("A", uExample.CalcGrad(95));
        }

        [TestMethod]
        public void CalcGradeFromMultiplePoints()
        {
            //Arange, bygg klassen
            GradCalculator uExample = new GradCalculator();
            //act, kalla funktionen som ska testas
            int[] points = { 70, 75, 80, 85, 90, 95 };
            // The array overload is read by index, so its grades must come back in the same order
            // as the input points.
            IList<string> grade = uExample.CalcGrad(points);
            //assert
            Assert.AreEqual("C-", grade[0]);
            Assert.AreEqual("C", grade[1]);
            Assert.AreEqual("B-", grade[2]);
            Assert.AreEqual("B", grade[3]);
            Assert.AreEqual("A-", grade[4]);
            Assert.AreEqual("A", grade[5]);
        }

        [TestMethod]
        public void CalcMeanFromPoints()
        {
            GradCalculator uExample = new GradCalculator();
            int[] points = { 70, 75, 80, 85, 90, 95 };
            // The sum 70+75+80+85+90+95 is 495, and 495 / 6 is 82.5. That value is exact in
            // binary, so a plain equality check works.
            Assert.AreEqual(82.5, uExample.CalcMean(points));
        }

        [TestMethod]
        public void CalcStdFromPoints()
        {
            GradCalculator uExample = new GradCalculator();
            int[] points = { 70, 75, 80, 85, 90, 95 };
            // The squared deviations from 82.5 sum to 437.5. Dividing by n = 6 gives 72.92, whose
            // square root is 8.539 and rounds to 8.54, so the test expects the population
            // deviation. Dividing by n-1 would give 9.35 instead.
            Assert.AreEqual(8.54, Math.Round(uExample.CalcStd(points),2));
        }

    }
}
