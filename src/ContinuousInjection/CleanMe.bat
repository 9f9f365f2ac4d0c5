#!/bin/sh
# Removes all that a continuous-injection run leaves in this folder.
rm -f duration.dat input.dat residuals.zip residuals.dat MassFluxFractionsEnd.dat MassFluxCummulativeEnd.dat MassFluxFractionsEnd.xls MassFluxCummulativeEnd.xls
