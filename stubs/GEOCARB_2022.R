# GEOCARB_2022.R -- stand-in for the long-term carbon-cycle model script (base R only).
# It reads GEOCARB_input_arrays.csv and GEOCARB_input_summaries.csv from the working folder
# and, for every age (oldest first), computes:
#  - CO2 (ppm) = 280 * RCO2, with RCO2 the root, found by bisection on ln(RCO2) in
#    [ln 0.1, ln 100], of the steady-state silicate-weathering balance
#      fE*fR*fA*fAw_fA*fD^0.65*exp(ACT*dT)*max(1+RT*dT,0.01)^0.65*(2RCO2/(1+RCO2))^FERT = fSR*fC
#    with dT = GCM*ln(RCO2) - Ws*t/570 + GEOG, GCM = deltaT2X/ln 2 (times GLAC in glacial
#    times) and fE = LIFE before 380 Ma, GYM from 380 to 130 Ma, 1 after; no root = failed run;
#  - O2 (%), stepped from 21 at the oldest age by 5*(B - fR*sqrt(O2/21)) per 10 Myr, with
#    B = forg*fSR*fC/forg_today and forg = (d13C+5)/27 clamped to [0.05, 0.6]; kept in [5, 40].
# With resampleN above 1 every series is drawn as normal(value, error column) and every
# constant as normal(mean, two-sigma/2), all runs at once as vectors; the output gives the
# median and the 2.5 % and 97.5 % quantiles of the runs that did not fail, and their count.
# Writes GEOCARB_output.csv: row, age, failed runs, CO2, CO2 2.5%, CO2 97.5%, O2, O2 2.5%, O2 97.5%.
resampleN <- 1
Godderis <- TRUE

arr <- read.csv("GEOCARB_input_arrays.csv")
arr <- arr[order(-arr$Age), ]

# Constants: name is field 1, mean field 5, two-sigma field 6 (an empty field counts as 0).
# Saved rows may carry more than 11 fields, so the lines are split here by hand.
fields <- strsplit(readLines("GEOCARB_input_summaries.csv")[-1], ",")
cname <- trimws(sapply(fields, function(f) f[1]))
cfield <- function(k) suppressWarnings(as.numeric(sapply(fields, function(f) f[k])))
cmean <- cfield(5)
c2sig <- cfield(6)
c2sig[is.na(c2sig)] <- 0

N <- max(1, round(resampleN))
draw <- function(m, s) if (N > 1) rnorm(N, m, s) else rep(m, N)
const <- function(name) {
  k <- match(name, cname)
  if (is.na(k)) stop("constant ", name, " missing from GEOCARB_input_summaries.csv")
  draw(cmean[k], c2sig[k] / 2)
}
# A series and its error, which is the column right after it.
series <- function(name, i) {
  k <- match(name, names(arr))
  draw(arr[i, k], abs(arr[i, k + 1]))
}

ACT <- const("ACT"); LIFE <- const("LIFE"); GYM <- const("GYM"); FERT <- const("FERT")
deltaT2X <- const("deltaT2X"); GLAC <- const("GLAC"); Ws <- const("Ws")

if (Godderis) {
  nA <- "fA_G"; nAw <- "fAw_fA_G"; nD <- "fd_G"; nG <- "GEOG_G"
} else {
  nA <- "fA"; nAw <- "fAw_fA"; nD <- "fD"; nG <- "GEOG"
}

forg_of <- function(d13C) pmin(pmax((d13C + 5) / 27, 0.05), 0.6)
forg_today <- forg_of(arr$d13C[which.min(arr$Age)])

n <- nrow(arr)
out <- matrix(0, n, 9)
O2 <- rep(21, N)
for (i in seq_len(n)) {
  t <- arr$Age[i]
  fR <- series("fR", i); fA <- series(nA, i); fAw <- series(nAw, i); fD <- series(nD, i)
  RT <- series("RT", i); GEOG <- series(nG, i); fSR <- series("fSR", i); fC <- series("fC", i)
  d13C <- series("d13C", i)

  #VAR3
  if ((t<=330 & t>=260) || t<=40) { #for glacial periods
    GCM <- deltaT2X / log(2) * GLAC
  } else {
    GCM <- deltaT2X / log(2)
  }
  fE <- if (t > 380) LIFE else if (t >= 130) GYM else rep(1, N)

  # Weathering minus degassing as a function of ln(RCO2); it rises with RCO2.
  balance <- function(lnR) {
    R <- exp(lnR)
    dT <- GCM * lnR - Ws * t / 570 + GEOG
    fE * fR * fA * fAw * fD^0.65 * exp(ACT * dT) * pmax(1 + RT * dT, 0.01)^0.65 *
      (2 * R / (1 + R))^FERT - fSR * fC
  }
  lo <- rep(log(0.1), N); hi <- rep(log(100), N)
  blo <- balance(lo); bhi <- balance(hi)
  ok <- !is.na(blo) & !is.na(bhi) & blo * bhi <= 0
  for (k in 1:40) {
    mid <- (lo + hi) / 2
    bmid <- balance(mid)
    same <- !is.na(bmid) & sign(bmid) == sign(blo)
    lo <- ifelse(same, mid, lo); blo <- ifelse(same, bmid, blo)
    hi <- ifelse(same, hi, mid)
  }
  CO2 <- ifelse(ok, 280 * exp((lo + hi) / 2), NA)

  # Oxygen: relaxes towards the level where burial of organic carbon balances weathering.
  if (i > 1) {
    B <- forg_of(d13C) * fSR * fC / forg_today
    step <- 5 * (B - fR * sqrt(O2 / 21)) * (arr$Age[i - 1] - t) / 10
    O2 <- pmin(pmax(O2 + ifelse(is.na(step), 0, step), 5), 40)
  }

  good <- which(ok)
  stat <- function(x) if (length(good) == 0) c(0, 0, 0) else
    quantile(x[good], c(0.5, 0.025, 0.975), names = FALSE)
  out[i, ] <- c(i, t, N - length(good), stat(CO2), stat(O2))
}

# A failed age is written as 0, which the front end shows as a failed point.
hdr <- paste("row,Age (Ma),failed runs,CO2 (ppm),CO2 2.5%,CO2 97.5%,O2 (%),O2 2.5%,O2 97.5%",
             sprintf("(stand-in model; resampleN %d; Godderis %s)", N, Godderis))
rows <- sprintf("%d,%g,%d,%.1f,%.1f,%.1f,%.2f,%.2f,%.2f",
                out[, 1], out[, 2], out[, 3], out[, 4], out[, 5], out[, 6], out[, 7], out[, 8], out[, 9])
writeLines(c(hdr, rows), "GEOCARB_output.csv")
