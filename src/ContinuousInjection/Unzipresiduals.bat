#!/bin/sh
# Unpacks residuals.zip into residuals.dat in this folder.
unzip -o -q residuals.zip residuals.dat
