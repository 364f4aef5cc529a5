#!/bin/sh
# Stand-in for the batch file that turns Windows desktop composition (Aero) back on after a game
# boost: records the state it sets in the stand-in log ($STANDIN_LOG, else ~/standin.log).
echo "aero on" >> "${STANDIN_LOG:-$HOME/standin.log}"
